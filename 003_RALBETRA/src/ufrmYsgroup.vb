' 预算状况's summary (汇总显示): BudgetStatusForm leaves in pubStrTmp2 the query that adds up its
' rows by subject category (KM) and budget object (KMMC); the summary window of 报销状况 shows it,
' headed with this report's figures.
Public Class ufrmYsgroup
    Inherits ufrmYsgroup_Y

    Private Sub ufrmYsgroup_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        For Each col As String() In {New String() {"DAT02", "预算额"}, New String() {"DAT11", "调整额"}, New String() {"DAT12", "已过账"}, New String() {"DAT13", "剩余预算"},
                                     New String() {"WGZJE", "未过账"}, New String() {"DAT91", "可用预算"}, New String() {"DAT92", "报销合计"}, New String() {"DAT93", "可用余额"}}
            If dgvView.Columns.Contains(col(0)) Then dgvView.Columns(col(0)).HeaderText = readValue(col(1), ShowTyp)
        Next
        For Each col As String In {"DAT01", "DAT05", "DAT14", "DAT15", "DAT16"}
            If dgvView.Columns.Contains(col) Then dgvView.Columns(col).Visible = False
        Next
    End Sub
End Class
