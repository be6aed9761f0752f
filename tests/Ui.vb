Imports System.Reflection

' Answers the modal windows the code under test opens (message boxes, folder pickers), in the
' order given, and keeps the text of every message box shown.
Public Class Dialogs
    Implements IDisposable

    Private ReadOnly timer As New Timer With {.Interval = 30}
    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private ReadOnly seen As New List(Of Form)
    Public ReadOnly Messages As New List(Of String)

    Public Sub New(ParamArray replies() As Action(Of Form))
        For Each r In replies
            answers.Enqueue(r)
        Next
        AddHandler timer.Tick, AddressOf Answer
        timer.Start()
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If Not f.Modal OrElse seen.Contains(f) Then Continue For
            seen.Add(f)
            Dim text = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If text IsNot Nothing Then Messages.Add(CStr(text.GetValue(f)))
            If answers.Count > 0 Then answers.Dequeue()(f) Else f.DialogResult = DialogResult.OK
        Next
    End Sub

    Public Shared ReadOnly Yes As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.Yes
    Public Shared ReadOnly No As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.No

    ' Picks a folder in a FolderBrowserDialog.
    Public Shared Function Folder(path As String) As Action(Of Form)
        Return Sub(f)
                   Dim owner = CType(f.GetType.GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), FolderBrowserDialog)
                   owner.SelectedPath = path
                   f.DialogResult = DialogResult.OK
               End Sub
    End Function

    ' Types a file name into a SaveFileDialog or an OpenFileDialog and presses its Save/Open button.
    Public Shared Function File(path As String) As Action(Of Form)
        Return Sub(f)
                   Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
                   Dim owner = f.GetType.GetField("owner", flags).GetValue(f)
                   CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(owner), ComboBox).Text = path
                   Raise(CType(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(owner), Button), "OnClick", EventArgs.Empty)
               End Sub
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Stop()
        timer.Dispose()
    End Sub
End Class

Public Module Ui
    ' Lets the form handle its pending events (Shown and the like).
    Public Sub Pump(Optional ms As Integer = 300)
        Dim t = DateTime.Now.AddMilliseconds(ms)
        While DateTime.Now < t
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    Public Function Ctl(Of T As Control)(frm As Control, name As String) As T
        Return CType(frm.Controls.Find(name, True)(0), T)
    End Function

    ' Raises a protected On<Event> method of a control, as the user's key or mouse would.
    Public Sub Raise(target As Control, onMethod As String, e As EventArgs)
        target.GetType.GetMethod(onMethod, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType}, Nothing).Invoke(target, {e})
    End Sub

    ' Types text into a grid's cell as the user does: the cell made current (a cell of the new
    ' row gives the row the grid adds there), its edit begun with the text and ended.
    Public Sub TypeCell(grid As DataGridView, row As Integer, col As Object, text As String)
        grid.CurrentCell = grid.Rows(row).Cells(col)
        grid.BeginEdit(True)
        grid.EditingControl.Text = text
        grid.EndEdit()
    End Sub

    ' Double-clicks a grid's cell as the user does: the first click on the cell (which may begin
    ' its edit), the double click on what then lies under the mouse, the cell's editing box or
    ' the grid.
    Public Sub DoubleClickCell(grid As DataGridView, cell As DataGridViewCell)
        Dim r = grid.GetCellDisplayRectangle(cell.ColumnIndex, cell.RowIndex, False)
        Dim pt As New Point(r.X + r.Width \ 2, r.Y + r.Height \ 2)
        Raise(grid, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, pt.X, pt.Y, 0))
        Raise(grid, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, pt.X, pt.Y, 0))
        Raise(If(grid.GetChildAtPoint(pt), grid), "OnDoubleClick", EventArgs.Empty)
        Pump(100)
    End Sub

    ' The exception of an answer's steps (Loaded), thrown again by Run.
    Public failure As Exception

    ' Runs act with Dialogs answering the modal windows it opens; returns the messages shown.
    Public Function Run(act As Action, ParamArray answers() As Action(Of Form)) As List(Of String)
        failure = Nothing
        Using d As New Dialogs(answers)
            act()
            Pump(100)
            If failure IsNot Nothing Then Throw New Exception("In the dialog: " & failure.Message, failure)
            Return d.Messages
        End Using
    End Function

    ' An answer whose steps run on the loaded window outside the answering timer, so that the
    ' windows they open are answered too; a failing step closes the window and fails Run.
    Public Function Loaded(steps As Action(Of Form)) As Action(Of Form)
        Return Sub(f) f.BeginInvoke(Sub()
                                        Try
                                            steps(f)
                                        Catch ex As Exception
                                            failure = ex
                                            f.Close()
                                        End Try
                                    End Sub)
    End Function
End Module
