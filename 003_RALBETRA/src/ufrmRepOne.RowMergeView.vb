Partial Public Class ufrmRepOne
    ' The grid of the report screens and of the module screens' detail search: the cells of the
    ' MergeColumnNames columns are to be merged when isMergeModel is set.
    Public Class RowMergeView
        Inherits DataGridView

        Private mergeNames As New List(Of String)
        Private spans As New List(Of Object())

        ' Designers assign this from a resource that may be absent: the grid then keeps a list.
        Public Property MergeColumnNames As List(Of String)
            Get
                Return mergeNames
            End Get
            Set(ByVal value As List(Of String))
                mergeNames = If(value, New List(Of String))
            End Set
        End Property
        Public Property isMergeModel As Boolean
        Public Property MergeColumnHeaderBackColor As Color = SystemColors.Control

        ' Puts the header text over colCount columns from colIndex, above their own headers.
        Public Sub AddSpanHeader(ByVal colIndex As Integer, ByVal colCount As Integer, ByVal text As String)
            spans.Add(New Object() {colIndex, colCount, text})
            ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            ColumnHeadersHeight = Math.Max(ColumnHeadersHeight, 2 * Font.Height + 10)
        End Sub

        ' A cell of a merged column joins the cell above when both hold the same value and so do
        ' the merged columns listed before it (a group ends where its parent group ends).
        Friend Function SameAsAbove(ByVal col As Integer, ByVal row As Integer) As Boolean
            If Not isMergeModel Or row <= 0 Or row >= Rows.Count Or col < 0 Then Return False
            Dim i As Integer = mergeNames.IndexOf(Columns(col).Name)
            If i < 0 Then Return False
            For j As Integer = 0 To i
                If Not Columns.Contains(mergeNames(j)) Then Continue For
                If Not Object.Equals(Rows(row).Cells(mergeNames(j)).Value, Rows(row - 1).Cells(mergeNames(j)).Value) Then Return False
            Next
            Return True
        End Function

        ' A joined cell shows no text: its group's value stands in the group's first row.
        Protected Overrides Sub OnCellFormatting(ByVal e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            If e.RowIndex >= 0 AndAlso SameAsAbove(e.ColumnIndex, e.RowIndex) AndAlso Columns(e.ColumnIndex).ValueType IsNot GetType(Boolean) Then
                e.Value = ""
                e.FormattingApplied = True
            End If
        End Sub

        Protected Overrides Sub OnCellPainting(ByVal e As DataGridViewCellPaintingEventArgs)
            MyBase.OnCellPainting(e)
            If e.Handled Or e.ColumnIndex < 0 Then Return
            If e.RowIndex >= 0 Then
                ' No line between the cells of one group.
                If SameAsAbove(e.ColumnIndex, e.RowIndex + 1) Then e.AdvancedBorderStyle.Bottom = DataGridViewAdvancedCellBorderStyle.None
                Return
            End If
            For Each span As Object() In spans
                If e.ColumnIndex < span(0) Or e.ColumnIndex >= span(0) + span(1) Then Continue For
                ' The span's text over the upper half of its columns, each column's own below.
                Dim top As New Rectangle(e.CellBounds.X, e.CellBounds.Y, 0, e.CellBounds.Height \ 2)
                For c As Integer = span(0) To Math.Min(span(0) + span(1), Columns.Count) - 1
                    If Not Columns(c).Visible Then Continue For
                    If c < e.ColumnIndex Then top.X -= Columns(c).Width
                    top.Width += Columns(c).Width
                Next
                Dim bottom As New Rectangle(e.CellBounds.X, top.Bottom, e.CellBounds.Width, e.CellBounds.Height - top.Height)
                Using back As New SolidBrush(MergeColumnHeaderBackColor), fore As New SolidBrush(ColumnHeadersDefaultCellStyle.ForeColor), pen As New Pen(GridColor), font As Font = New Font(If(ColumnHeadersDefaultCellStyle.Font, Me.Font), FontStyle.Regular)
                    ' Each cell draws its own part of the span's text.
                    Dim state = e.Graphics.Save()
                    e.Graphics.SetClip(e.CellBounds)
                    e.Graphics.FillRectangle(back, e.CellBounds)
                    Dim fmt As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                    e.Graphics.DrawString(span(2), font, fore, top, fmt)
                    e.Graphics.DrawString(readValue(e.Value, ""), font, fore, bottom, fmt)
                    e.Graphics.DrawLine(pen, e.CellBounds.Left, top.Bottom, e.CellBounds.Right, top.Bottom)
                    e.Graphics.DrawLine(pen, e.CellBounds.Right - 1, bottom.Top, e.CellBounds.Right - 1, e.CellBounds.Bottom)
                    e.Graphics.DrawLine(pen, e.CellBounds.Left, e.CellBounds.Bottom - 1, e.CellBounds.Right, e.CellBounds.Bottom - 1)
                    e.Graphics.Restore(state)
                End Using
                e.Handled = True
            Next
        End Sub
    End Class
End Class
