Imports System.Reflection
Imports RALBETRA

' The main program as the tests start it, behind the trial check: the main window is the
' program's default instance, loads as it does at start, and its sign-in is the login form's
' own button on a form that is never shown (showing it runs the trial check, which ends the run).
Public Class TestMain
    Inherits ufrmMain

    Protected Overrides Sub OnShown(ByVal e As EventArgs)
    End Sub
End Class

Public Module Program
    Public Main As TestMain

    ' Starts the main window and signs in (in 繁体 when traditional); Nothing when the sign-in is
    ' refused (with its message).
    Public Function Start(ByVal user As String, Optional ByVal pwd As String = "", Optional ByVal traditional As Boolean = False) As TestMain
        [Stop]()
        Main = New TestMain
        Dim forms = GetType(ufrmMain).Assembly.GetType("RALBETRA.My.MyProject").GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        forms.GetType().GetField("m_ufrmMain", BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(forms, Main)
        Main.Show()
        Pump()
        If Not SignIn(user, pwd, traditional) Then Return Nothing
        GetType(ufrmMain).GetMethod("AfterLogin", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main, Nothing)
        Pump()
        Return Main
    End Function

    ' Clicks 确定 on a login form with the user and password typed in (and 繁体 chosen).
    Public Function SignIn(ByVal user As String, ByVal pwd As String, Optional ByVal traditional As Boolean = False) As Boolean
        Dim login As New ufrmLogin
        Ctl(Of ComboBox)(login, "cmbDataYear").SelectedIndex = If(traditional, 1, 0)
        Ctl(Of TextBox)(login, "txtUser").Text = user
        Ctl(Of TextBox)(login, "txtPwd").Text = pwd
        Raise(Ctl(Of Button)(login, "btnSure"), "OnClick", EventArgs.Empty)
        Return login.DialogResult = DialogResult.OK
    End Function

    ' The menu item of a module or system command, by its text.
    Public Function MenuItem(ByVal text As String) As ToolStripMenuItem
        For Each top As ToolStripMenuItem In Main.MainMenuStrip.Items
            For Each item As ToolStripItem In top.DropDownItems
                If item.Text = text Then Return CType(item, ToolStripMenuItem)
            Next
        Next
        Return Nothing
    End Function

    ' Opens a module from its menu item, as the user does; returns its window.
    Public Function Open(ByVal text As String) As Form
        MenuItem(text).PerformClick()
        Pump()
        Return Main.ActiveMdiChild
    End Function

    Public Sub [Stop]()
        If Main Is Nothing Then Return
        For Each f As Form In Main.MdiChildren
            f.Close()
        Next
        Main.Dispose()
        Main = Nothing
        JalsaVio.sysUtils.frmAccept = Nothing
    End Sub
End Module
