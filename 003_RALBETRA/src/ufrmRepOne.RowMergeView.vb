Partial Public Class ufrmRepOne
    ' The grid of the report screens and of the module screens' detail search: the cells of the
    ' MergeColumnNames columns are to be merged when isMergeModel is set.
    Public Class RowMergeView
        Inherits DataGridView

        Public Property MergeColumnNames As New List(Of String)
        Public Property isMergeModel As Boolean
    End Class
End Class
