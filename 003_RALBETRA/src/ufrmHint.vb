Imports JalsaVio.sysUtils

' The pop-up of a notice published to the signed-in user (tbsyssmslog row myItemid, or the first
' unread one of today): shows its text; closing it marks it read.
Public Class ufrmHint
    Inherits JalsaVio.ufrmCommon

    Private txtMsg As New TextBox
    Private itemId As Long = -1

    Public Property myItemid() As Long
        Get
            Return itemId
        End Get
        Set(ByVal value As Long)
            itemId = value
            ShowNotice()
        End Set
    End Property

    Public Sub New()
        Me.Text = readValue("系统通知", ShowTyp)
        Me.Size = New Size(360, 220)
        Me.StartPosition = FormStartPosition.Manual
        Me.Location = New Point(Screen.PrimaryScreen.WorkingArea.Right - 370, Screen.PrimaryScreen.WorkingArea.Bottom - 230)
        Me.TopMost = True
        txtMsg.Multiline = True
        txtMsg.ReadOnly = True
        txtMsg.Dock = DockStyle.Fill
        Me.Controls.Add(txtMsg)
    End Sub

    Private Sub ufrmHint_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        If itemId <= 0 Then
            itemId = CLng(Val(getFieldValue("tbsyssmslog", "itemid", UnreadWhere() & " order by itemid,jb")))
        End If
        ShowNotice()
    End Sub

    ' The signed-in user's notices of today not yet read.
    Friend Shared Function UnreadWhere() As String
        Return "where (isnull(isxtold,0)=0) and (isnull(issjold,0)=0) and (empid=0" & pubEmpId & ") and (dat=convert(varchar,getdate(),23)) and isnull(hj,0)=0"
    End Function

    Private Sub ShowNotice()
        If itemId <= 0 Then Return
        txtMsg.Text = getFieldValue("tbsyssms", "isnull(qtxt,'')", "where sysbh=(select smsbh from tbsyssmslog where itemid=" & itemId & ")")
    End Sub

    Private Sub ufrmHint_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        If itemId > 0 Then ExecSQL("update tbsyssmslog set isxtold=1 where itemid=" & itemId)
    End Sub
End Class
