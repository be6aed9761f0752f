' Stand-in for Microsoft ReportViewer's WinForms control (no package is served for it).
' No .rdlc layout is read or rendered: RefreshReport shows the report's name (the file name
' of ReportPath), its parameters (name = value) and the rows of every data source in a grid.

Public Enum ProcessingMode
    Local
    Remote
End Enum

Public Enum DisplayMode
    Normal
    PrintLayout
End Enum

Public Class ReportViewer
    Inherits UserControl

    Public Property ProcessingMode As ProcessingMode = ProcessingMode.Local
    Public ReadOnly Property LocalReport As New LocalReport
    Public ReadOnly Property DisplayMode As DisplayMode = DisplayMode.Normal

    Public Sub New()
        Me.AutoScroll = True
        Me.BackColor = Color.White
    End Sub

    Public Sub SetDisplayMode(ByVal mode As DisplayMode)
        _DisplayMode = mode
    End Sub

    ' Rebuilds the view. Controls are docked to the top in the order they are added.
    Public Sub RefreshReport()
        Me.SuspendLayout()
        For Each c As Control In Me.Controls.Cast(Of Control).ToList()
            c.Dispose()
        Next
        Dim title As New Label With {.Text = LocalReport.ReportName, .AutoSize = False, .Height = 30,
                                     .Font = New Font(Me.Font.FontFamily, 14, FontStyle.Bold)}
        AddTop(title)
        For Each p As ReportParameter In LocalReport.GetParameters()
            AddTop(New Label With {.Text = p.Name & " = " & String.Join(", ", p.Values), .AutoSize = False, .Height = 20})
        Next
        For Each ds As ReportDataSource In LocalReport.DataSources
            AddTop(New Label With {.Text = ds.Name, .AutoSize = False, .Height = 24,
                                   .Font = New Font(Me.Font, FontStyle.Bold), .TextAlign = ContentAlignment.BottomLeft})
            Dim rows As New BindingSource
            If TypeOf ds.Value Is IList OrElse TypeOf ds.Value Is ComponentModel.IListSource Then
                rows.DataSource = ds.Value
            ElseIf TypeOf ds.Value Is IEnumerable Then
                rows.DataSource = New ArrayList(CType(ds.Value, IEnumerable).Cast(Of Object).ToList())
            End If
            Dim grid As New DataGridView With {.ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
                                              .RowHeadersVisible = False, .BackgroundColor = Color.White,
                                              .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells}
            grid.Height = grid.ColumnHeadersHeight + rows.Count * grid.RowTemplate.Height + 3
            grid.DataSource = rows
            AddTop(grid)
        Next
        Me.ResumeLayout()
    End Sub

    Private Sub AddTop(ByVal c As Control)
        c.Dock = DockStyle.Top
        Me.Controls.Add(c)
        c.BringToFront()
    End Sub
End Class

Public Class LocalReport
    Private ReadOnly parameters As New List(Of ReportParameter)

    Public Property ReportPath As String = ""
    Public ReadOnly Property DataSources As New ObjectModel.Collection(Of ReportDataSource)

    ' The file name of ReportPath without folder and extension; the path may use \ or /.
    Friend ReadOnly Property ReportName As String
        Get
            Dim path As String = If(ReportPath, "")
            Return IO.Path.GetFileNameWithoutExtension(path.Substring(path.LastIndexOfAny({"\"c, "/"c}) + 1))
        End Get
    End Property

    ' A parameter set again under the same name replaces the earlier one.
    Public Sub SetParameters(ByVal parameter As ReportParameter)
        parameters.RemoveAll(Function(p) p.Name = parameter.Name)
        parameters.Add(parameter)
    End Sub

    Public Function GetParameters() As IList(Of ReportParameter)
        Return parameters.AsReadOnly()
    End Function
End Class

Public Class ReportDataSource
    Public Property Name As String = ""
    Public Property Value As Object
End Class

Public Class ReportParameter
    Public Property Name As String
    Public ReadOnly Property Values As New List(Of String)

    Public Sub New(ByVal name As String, ByVal value As String)
        Me.Name = name
        Me.Values.Add(value)
    End Sub
End Class
