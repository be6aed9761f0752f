' The module-settings dialog ufrmSX, opened on a module row as the module window's SysSetup opens it.
Public Class ModuleSettingsTests
    Implements IDisposable

    Private frm As ufrmSX

    Public Sub New()
        ' Module 900100 is seeded with grid table employees, AUTOBH 1, MODBH 0, PRINTROWS 2,
        ' SHOWDAYNUM 30 and stage 1 named with HJ1_QM 1; ISFLOW 'Y' sits in tbsysmenuext, with one
        ' common and one limit query and SYS01 as handler of list 'B'.
        Db.Load("INSERT INTO tbsysmenusub (BH, MGRDTAB, AUTOBH, MODBH, PRINTROWS, SHOWDAYNUM, HJ1_HJNAM, HJ1_QM) VALUES (900100, 'employees', 1, 0, 2, 30, N'部门审核', 1)",
                "INSERT INTO tbsysmenuext (BH, ISFLOW) VALUES (900100, 'Y')",
                "INSERT INTO tbsysfind (MODBH, FINDNAM, FINDSQL, FINDTYP) VALUES (900100, N'在职', N'zzzt=N''在职''', N'常用'), (900100, N'本人', N'1=1', N'限制')",
                "INSERT INTO tbsysfindyh (BH, GH, XM, FINDNAM, GHID) VALUES (900100, 'SYS01', N'管理员', 'B', 102)")
        ' The dialog acts for the current user, so SYS01 is set before it loads.
        sysUtils.pubEmpNo = "SYS01"
        ' As SysSetup: a copy of the module's settings, its grid table, the module number as Tag.
        Dim myhashTab As New Hashtable
        ' ModInit fills myhashTab with the module's settings keyed by column name, MGRDTAB among
        ' them.
        sysUtils.ModInit("900100", myhashTab)
        ' pubTempHash1 is shared, and Hashtable.Add throws on a key already present, so the copy
        ' starts from an empty table.
        sysUtils.pubTempHash1.Clear()
        For Each k In myhashTab.Keys
            sysUtils.pubTempHash1.Add(k, myhashTab(k))
        Next
        sysUtils.pubStrTmp1 = myhashTab!MGRDTAB
        ' The Tag carries the module number whose settings the dialog loads.
        frm = New ufrmSX With {.Tag = "900100"}
        frm.Show()
        ' Pump lets the Load work queued by Show finish before any test reads a control.
        Pump()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Dispose()
    End Sub

    Private Function Txt(name As String) As TextBox
        Return Ctl(Of TextBox)(frm, name)
    End Function

    Private Function Chk(name As String) As CheckBox
        Return Ctl(Of CheckBox)(frm, name)
    End Function

    ' A control takes a click only on the tab shown.
    Private Sub ShowTab(name As String)
        Dim tc = Ctl(Of TabControl)(frm, "tcMain")
        ' TabPages is indexed by the page's name here, e.g. "tab5".
        tc.SelectedTab = tc.TabPages(name)
        Pump()
    End Sub

    Private Function Module1(column As String) As String
        ' The value comes back as text, so boolean columns read as "True" or "False".
        Return Db.Scalar("select " & column & " from tbsysmenusub where bh=900100").ToString
    End Function

    <Fact>
    Public Sub ShowingLoadsTheModuleSettingsQueriesAndHandlers()
        ' Stage 1's name and signature flag load from HJ1_HJNAM and HJ1_QM.
        Assert.Equal("部门审核", Txt("TextBox1").Text)
        Assert.True(Chk("chkSign1").Checked)
        Assert.True(Chk("CheckBox1").Checked)
        Assert.False(Chk("chkModBH").Checked)
        Assert.Equal("30", Txt("txtDays").Text)
        ' PRINTROWS 2 selects cmbCheck index 2; index 3 saves PRINTROWS 3 in a later test.
        Assert.Equal(2, Ctl(Of ComboBox)(frm, "cmbCheck").SelectedIndex)
        ' SubItems(1) holds the query name and SubItems(2) its condition.
        Assert.Equal("在职", Ctl(Of ListView)(frm, "lvData").Items(0).SubItems(1).Text)
        Assert.Equal("管理员", Ctl(Of ListView)(frm, "ListView2").Items(0).SubItems(2).Text)
    End Sub

    <Fact>
    Public Sub UpdatingAStageWritesItsSettings()
        Txt("TextBox1").Text = "经理审核"
        Chk("chkSign1").Checked = False
        ' Dialogs.Yes answers the confirmation question with Yes.
        Using d As New Dialogs(Dialogs.Yes)
            Ctl(Of Button)(frm, "Button1").PerformClick()
            Pump()
            Assert.Equal({"更新设定吗?", "更新成功"}, d.Messages)
        End Using
        Assert.Equal("经理审核", Module1("HJ1_HJNAM"))
        ' The cleared signature box is stored as False.
        Assert.Equal("False", Module1("HJ1_QM"))
    End Sub

    <Fact>
    Public Sub OtherPropertiesLoadOnTheirTabAndAreSaved()
        ' The flow box fills only once tab5 is shown.
        ShowTab("tab5")
        Assert.True(Chk("chkISFLOW").Checked)
        Chk("chkISFLOW").Checked = False
        Chk("CheckBox1").Checked = False
        Chk("chkModBH").Checked = True
        Txt("txtDays").Text = "7"
        Ctl(Of ComboBox)(frm, "cmbCheck").SelectedIndex = 3
        Using d As New Dialogs()
            Ctl(Of Button)(frm, "Button33").PerformClick()
            Pump()
        End Using
        ' Unticking CheckBox1 gives AUTOBH 0, ticking chkModBH gives MODBH 1, cmbCheck index 3
        ' gives PRINTROWS 3 and txtDays gives SHOWDAYNUM 7.
        Assert.Equal({"0", "1", "3", "7"}, {Module1("autobh"), Module1("modbh"), Module1("printrows"), Module1("showdaynum")})
        Assert.Equal("N", Db.Scalar("select isflow from tbsysmenuext where bh=900100"))
    End Sub

    <Fact>
    Public Sub EnterOnAStageNumberAddsThatHandlerOnce()
        Dim box = Txt("TextBox16")
        box.Text = "SYS01"
        ' Key char 13 is Enter; pressing it twice for SYS01 and once for an unknown account still
        ' leaves one list row.
        Raise(box, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
        Raise(box, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
        box.Text = "nobody"
        Raise(box, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
        Assert.Equal(1, Ctl(Of ListView)(frm, "ListView1").Items.Count)
        ' The handler is stored under list 'A' with number, name and id 102.
        Assert.Equal("SYS01 管理员 102", Db.Scalar("select group_concat(concat_ws(' ', gh, xm, ghid)) from tbsysfindyh where bh=900100 and findnam='A'"))
    End Sub

    ' Users added to the ticked limit queries while none is selected are cleared from them.
    <Fact>
    Public Sub ClearingTheUsersOfTickedQueriesWithNoneSelectedRemovesThem()
        ShowTab("tab3")
        ' Row 0 of lvLimit1 is the limit query 本人, ticked so the added user goes to it.
        Ctl(Of ListView)(frm, "lvLimit1").Items(0).Checked = True
        Dim box = Txt("TextBox68")
        box.Text = "SYS01"
        Raise(box, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
        Dim users = Function() Db.Scalar("select count(*) from tbsysfindyh where findnam=N'本人'").ToString
        Assert.Equal("1", users())
        Using d As New Dialogs(Dialogs.Yes)
            ' Button25 removes the users of every ticked limit query when no row is selected.
            Ctl(Of Button)(frm, "Button25").PerformClick()
            Pump()
        End Using
        Assert.Equal("0", users())
    End Sub

    <Fact>
    Public Sub ANewCommonQueryIsSavedUnderItsName()
        ' Dialogs passes the forms it meets in order: the first stands for the advanced-query
        ' dialog and returns its condition in pubStrTmp2.
        Dim advance As Action(Of Form) = Sub(f)
                                             sysUtils.pubStrTmp2 = "部門=N'1'"
                                             f.DialogResult = DialogResult.OK
                                         End Sub
        ' The second fills the name prompt's first text box and confirms it.
        Dim name As Action(Of Form) = Sub(f)
                                          f.Controls.OfType(Of TextBox).First.Text = "本部门"
                                          f.DialogResult = DialogResult.OK
                                      End Sub
        ShowTab("tab2")
        Using d As New Dialogs(advance, name)
            Ctl(Of Button)(frm, "Button18").PerformClick()
            Pump()
            Assert.Equal({"查询已经新建成功！"}, d.Messages)
        End Using
        Assert.Equal("部門=N'1'", Db.Scalar("select findsql from tbsysfind where modbh=900100 and findnam=N'本部门' and findtyp=N'常用'"))
        ' The new query lists after the seeded one, with its condition in SubItems(2).
        Assert.Equal("部門=N'1'", Ctl(Of ListView)(frm, "lvData").Items(1).SubItems(2).Text)
    End Sub
End Class
