Imports JalsaVio.sysUtils

' The navigation window opened after sign-in (kept in frmAccept): the modules the user may open,
' and the pop-up of the notices published to the user.
Public Class ufrmsysFace_YS
    Inherits JalsaVio.ufrmCommon

    Private WithEvents lvNav As New ListView
    Private WithEvents tmrSms As New Timer With {.Interval = 60000}
    Private lbUser As New Label
    Private smsTask As ufrmHint

    ' Count of unread notices the pop-up tells of.
    Public mySmsCount As String = ""

    ' The notice pop-up; setting a new one shows it.
    Public Property mySmsTask() As ufrmHint
        Get
            Return smsTask
        End Get
        Set(ByVal value As ufrmHint)
            smsTask = value
            If value Is Nothing Then Return
            AddHandler value.FormClosed, Sub() smsTask = Nothing
            value.Show()
        End Set
    End Property

    Public Sub New()
        Me.Text = readValue("导航", ShowTyp)
        lbUser.Dock = DockStyle.Top
        lbUser.Height = 30
        lvNav.Dock = DockStyle.Fill
        lvNav.View = View.List
        Me.Controls.Add(lvNav)
        Me.Controls.Add(lbUser)
    End Sub

    Private Sub ufrmsysFace_YS_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        Me.WindowState = FormWindowState.Maximized
        lbUser.Text = readValue("欢迎使用: ", ShowTyp) & pubEmpNam & "  " & pubDepNam
        lvNav.Items.Clear()
        For Each top As ToolStripMenuItem In ufrmMain.MenuStrip1.Items
            If top.Name = "tsmSys" Then Continue For
            For Each item As ToolStripItem In top.DropDownItems
                If item.Tag IsNot Nothing Then lvNav.Items.Add(item.Text).Tag = item
            Next
        Next
        CheckNotices()
        tmrSms.Start()
    End Sub

    Private Sub lvNav_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lvNav.DoubleClick
        If lvNav.SelectedItems.Count > 0 Then CType(lvNav.SelectedItems(0).Tag, ToolStripMenuItem).PerformClick()
    End Sub

    Private Sub tmrSms_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrSms.Tick
        CheckNotices()
    End Sub

    ' Shows the pop-up when notices published to the user today are unread.
    Friend Sub CheckNotices()
        If smsTask IsNot Nothing Then Return
        mySmsCount = getFieldValue("tbsyssmslog", "count(itemid)", ufrmHint.UnreadWhere())
        If Val(mySmsCount) > 0 Then mySmsTask = New ufrmHint
    End Sub

    Private Sub ufrmsysFace_YS_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        tmrSms.Stop()
        If smsTask IsNot Nothing Then smsTask.Close()
    End Sub
End Class
