' Shows a pop-up calendar for picking a date in the find form. Each time the form is activated, it
' is maximized and the calendar is raised above the other controls. Picking a date hides the
' calendar and writes the date into txtDat. The WithEvents control fields let handlers attach
' through Handles clauses, and selectDat is the shared step that hides the calendar and, unless
' cancelling, copies its selection.
Partial Public Class ufrmFindOne
    Inherits JalsaVio.ufrmCommon

    Protected Friend WithEvents tcMain As System.Windows.Forms.TabControl
    Protected Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Protected Friend WithEvents tabPage1 As System.Windows.Forms.TabPage
    Protected Friend WithEvents SysNoLabel As System.Windows.Forms.Label
    Protected Friend WithEvents EndDatePicker As System.Windows.Forms.DateTimePicker
    Protected Friend WithEvents StartDatePicker As System.Windows.Forms.DateTimePicker
    Protected Friend WithEvents chkDat As System.Windows.Forms.CheckBox
    Protected Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Protected Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Protected Friend WithEvents lbKey As System.Windows.Forms.Label
    Protected Friend WithEvents lbTo As System.Windows.Forms.Label
    Protected Friend WithEvents btnFind As System.Windows.Forms.Button
    Protected Friend WithEvents btnAdvance As System.Windows.Forms.Button
    Protected Friend WithEvents tsmiSavlist As System.Windows.Forms.ToolStripMenuItem
    Protected Friend WithEvents btnClose As Button
    Protected Friend WithEvents Button6 As Button
    Protected Friend WithEvents Button5 As Button
    Protected Friend WithEvents Button4 As Button
    Protected Friend WithEvents btnLook As Button
    Protected Friend WithEvents Button2 As Button
    Protected Friend WithEvents Button1 As Button
    Protected Friend WithEvents btnAdd As Button
    Protected Friend WithEvents Button8 As Button
    Protected Friend WithEvents cmsMenu As System.Windows.Forms.ContextMenuStrip
    Protected Friend WithEvents tsmiExp1 As ToolStripMenuItem
    Protected Friend WithEvents tsmiExp2 As ToolStripMenuItem
    Protected Friend WithEvents ResultGrid As DataGridView
    Protected Friend WithEvents pnlShowClient As Panel
    Protected Friend WithEvents pnlBottomts As Panel

    ''' <summary>
    ''' Runs on every activation, not only the first showing, so FormKind, the maximized state and
    ''' the calendar's z-order are set again whenever the user returns to the form.
    ''' </summary>
    Private Sub ufrmFindOne_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        edtForm.FormKind = 1
        Me.WindowState = FormWindowState.Maximized
        ' Moves the calendar to the top of the z-order so it draws over sibling controls whenever
        ' it is made visible.
        CalendarPicker.BringToFront()
        Me.Refresh()
    End Sub

#Region "小窗体 Mouth "

    Private Sub dat_DateSelected(sender As Object, e As DateRangeEventArgs) Handles CalendarPicker.DateSelected
        selectDat(False)
        CalendarPicker.Visible = False
    End Sub

    ''' <summary>
    ''' When blCancel is True, only the calendar is hidden and txtDat keeps its text. When it is
    ''' False, the selection start is written as well.
    ''' </summary>
    Private Sub selectDat(ByVal blCancel As Boolean)
        CalendarPicker.Visible = False
        If Not blCancel Then
            ' GeneralDate leaves out a midnight time, so a day picked in the calendar appears as
            ' the short date alone in the current culture.
            Me.txtDat.Text = FormatDateTime(CalendarPicker.SelectionStart, DateFormat.GeneralDate)
        End If
    End Sub

#End Region

End Class
