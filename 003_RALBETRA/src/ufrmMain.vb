Imports JalsaVio.sysUtils
Imports Microsoft.Win32

' The main window: it loads the system parameters, signs the user in, builds the menu of the
' modules the user may open and holds every module window as an MDI child.
Public Class ufrmMain

    ' The window each module (tbsysmenusub.BH) opens.
    Friend Shared ReadOnly ModuleForms As New Dictionary(Of String, Type) From {
        {"100100", GetType(ufrmType)}, {"110100", GetType(ufrmClient)}, {"110200", GetType(ufrmCwys)}, {"110300", GetType(ufrmDefine)},
        {"300100", GetType(BudgetBalanceForm)}, {"300200", GetType(BudgetDetailForm)}, {"300300", GetType(BudgetStatusForm)},
        {"300400", GetType(ufrmYsXmyeb_Y)}, {"300500", GetType(ufrmYsKmyeb_X)}, {"300600", GetType(ufrmYsKmyeb_Y)},
        {"250021", GetType(ufrmYssyspz)}, {"200200", GetType(ufrmYssystz)}, {"250110", GetType(PettyCashSettlementForm)}, {"250120", GetType(ufrmCwCnye)},
        {"10100", GetType(ufrmDept)}, {"10200", GetType(ufrmTrant)}, {"10300", GetType(ufrmMytrant)},
        {"10900", GetType(ufrmSMS)}, {"250010", GetType(ufrmHrqjd)}, {"200100", GetType(ufrmyssyskm)}}

    Private Sub ufrmMain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim key As RegistryKey = Registry.CurrentUser.OpenSubKey("FYERP")
        If key Is Nothing OrElse readValue(key.GetValue("SERVERNAM"), "") = "" Then Return
        ' ExecSQL builds the connection from that key.
        Try
            pubShareHash.Clear()
            ExecSQL("select pnam,pval from tbsysparam", True, pubRead1)
            While pubRead1.Read()
                pubShareHash(readValue(pubRead1.GetValue(0), "").Trim) = readValue(pubRead1.GetValue(1), "")
            End While
            pubRead1.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        For i As Integer = 1 To 4
            pubShareHash("prtp" & i) = ""
        Next
    End Sub

    Private Sub ufrmMain_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        Dim frm As New ufrmLogin
        Dim result As DialogResult = DialogResult.Cancel
        Try
            result = frm.ShowDialog()
        Catch ex As ObjectDisposedException
            ' Mono: Application.Exit in the login's Shown (its trial check) disposes it inside ShowDialog.
        End Try
        If result <> DialogResult.OK Then
            Me.Close()
            Return
        End If
        AfterLogin()
    End Sub

    ' Runs after every sign-in: the all-rights flag (SYS01 or a member of a super-rights group),
    ' the module menus the user may open (right T17), and the navigation window.
    Friend Sub AfterLogin()
        For Each frm As Form In Me.MdiChildren
            frm.Close()
        Next
        pubEmpTrant = returnStr(pubEmpNo.ToUpper = "SYS01" Or _
            getFieldValue("groups", "count(*)", "where isck='T' and avaid<>'F' and sysid in (select grpid from tbsysuser where yhid=0" & pubEmpId & ")") <> "0", "1", "0")
        While MenuStrip1.Items.Count > 1
            MenuStrip1.Items.RemoveAt(1)
        End While
        Dim dirs As New DataTable, mods As New DataTable
        Dim da As New SqlOleDb.OleDbDataAdapter("select bh,dirnam from tbsysmenu order by xh,bh", pubConn)
        da.Fill(dirs)
        da = New SqlOleDb.OleDbDataAdapter("select bh,dirbh,modnam from tbsysmenusub order by bh", pubConn)
        da.Fill(mods)
        Dim hash As New Hashtable
        For Each dir As DataRow In dirs.Rows
            Dim top As New ToolStripMenuItem(readValue(dir("dirnam"), ShowTyp))
            For Each m As DataRow In mods.Select("dirbh=" & readValue(dir("bh"), ""))
                ModInit(readValue(m("bh"), ""), hash)
                If hash("T17") <> "1" Then Continue For
                Dim item As New ToolStripMenuItem(readValue(m("modnam"), ShowTyp))
                item.Tag = readValue(m("bh"), "")
                AddHandler item.Click, AddressOf OpenModule
                top.DropDownItems.Add(item)
            Next
            If top.DropDownItems.Count > 0 Then MenuStrip1.Items.Add(top)
        Next
        tsmSys.Text = readValue(tsmSys.Text, ShowTyp)
        For Each item As ToolStripMenuItem In tsmSys.DropDownItems
            item.Text = readValue(item.Text, ShowTyp)
        Next
        Me.Text = readValue("蓝软坊费用报销软件", ShowTyp) & " - " & pubEmpNam
        If frmAccept IsNot Nothing Then frmAccept.Close()
        frmAccept = New ufrmsysFace_YS
        frmAccept.MdiParent = Me
        frmAccept.Show()
        pubMyDesk = True
    End Sub

    ' Opens the module of a menu item as an MDI child whose Tag is the module's number.
    Friend Sub OpenModule(ByVal sender As Object, ByVal e As EventArgs)
        Dim bh As String = readValue(CType(sender, ToolStripItem).Tag, "")
        For Each frm As Form In Me.MdiChildren
            If readValue(frm.Tag, "") = bh And Not TypeOf frm Is ufrmsysFace_YS Then frm.Activate() : Return
        Next
        If Not ModuleForms.ContainsKey(bh) Then Return
        Dim child As Form = CType(Activator.CreateInstance(ModuleForms(bh)), Form)
        child.Tag = bh
        child.MdiParent = Me
        child.Show()
    End Sub

    Private Sub tsmPwd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmPwd.Click
        Call New ufrmXPwd().ShowDialog()
    End Sub

    Private Sub tsmBak_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmBak.Click
        Call New ufrmXBak().ShowDialog()
    End Sub

    Private Sub tsmCsh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmCsh.Click
        Call New ufrmXCsh().ShowDialog()
    End Sub

    Private Sub tsmLck_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmLck.Click
        Call New ufrmXLck().ShowDialog()
    End Sub

    ' The settings (ufrmSX) of the module window in front, for a user with its right T8; the
    ' window then reloads them.
    Private Sub tsmSX_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmSX.Click
        Dim frm As ufrmTabOne = TryCast(ActiveMdiChild, ufrmTabOne)
        If frm Is Nothing OrElse Not (pubEmpTrant = "1" Or frm.myhashTab("T8") = "1") Then Return
        If frm.edtForm.SysSetup() Then frm.edtForm.RefreshScreen()
    End Sub

    ' The sign-in as a window of this one: after it, the MergeIndex-8 item rebuilds menus and
    ' navigation for the new user.
    Private Sub tsmLogin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmLogin.Click
        Dim frm As New ufrmLogin
        frm.MdiParent = Me
        frm.Show()
    End Sub

    ' Clicked by ufrmLogin while it walks the menu; the rebuild waits until the sign-in is done.
    Private Sub tsmMenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmMenu.Click
        Me.BeginInvoke(New MethodInvoker(AddressOf AfterLogin))
    End Sub

    Private Sub tsmAbt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmAbt.Click
        Call New ufrmXAbt().ShowDialog()
    End Sub

    Private Sub tsmQut_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmQut.Click
        Call New ufrmXQut().ShowDialog()
        Me.Close()
    End Sub
End Class
