Imports System.IO
Imports Microsoft.Win32
Imports UpSystem

' UpSystem's jobs through the real frmUpdate.
Public Class UpSystemTests
    Implements IDisposable

    ''' <summary>
    ''' The form under test, one per test instance; Dispose disposes it whether or not the test has
    ''' already seen it close itself.
    ''' </summary>
    Private ReadOnly frm As New frmUpdate
    ''' <summary>
    ''' A GUID in the name gives each test its own temp folder for the script files, so runs never
    ''' share files; Dispose deletes it with its contents.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "upsystem-" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        Db.Fresh("CREATE TABLE T_UP (ID INT, NAM VARCHAR(20))")
        ' UpSystem sets no connection: sysUtils takes it from HKCU\FYERP.
        sysUtils.pubConn.ConnectionString = ""
        Directory.CreateDirectory(folder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Dispose()
        Directory.Delete(folder, True)
    End Sub

    Private Sub Write(name As String, text As String)
        File.WriteAllText(Path.Combine(folder, name), text)
    End Sub

    ''' <summary>
    ''' Returns the live item collection, so each call shows the list as it stands after the last
    ''' click.
    ''' </summary>
    Private Function Rows() As ListView.ListViewItemCollection
        Return Ctl(Of ListView)(frm, "ListView1").Items
    End Function

    ''' <summary>
    ''' The Dialogs starts before Show so that any message box opened while the form loads is
    ''' answered with OK and recorded; Pump lets Load and Shown run. Callers that need no messages
    ''' dispose it at once.
    ''' </summary>
    Private Function ShowForm() As Dialogs
        Dim d As New Dialogs()
        frm.Show()
        Pump()
        Return d
    End Function

    ''' <summary>
    ''' Replies are used in the order the windows open; PerformClick returns only after those modal
    ''' windows close, so the Dialogs is still answering for the whole click.
    ''' </summary>
    Private Sub ClickLocal(ParamArray answers() As Action(Of Form))
        Using d As New Dialogs(answers)
            Ctl(Of Button)(frm, "btnLocal").PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub RefusesToRunBeforeTheMainProgramWasSetUp()
        ' Passing False means no error if the value is already absent; without it the form reports
        ' the missing setup and closes itself, hence IsDisposed.
        Registry.CurrentUser.CreateSubKey("FYERP").DeleteValue("SERVERNAM", False)
        Using d = ShowForm()
            Assert.Equal({"错误:系统尚未初始化，请先登录主程序！"}, d.Messages)
        End Using
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub DownloadOpensTheDownloadPage()
        ' Mono looks the address up as a program on PATH: a script standing at that path records
        ' that it was opened.
        Const url As String = "http://www.dalvira.com/main/20071215118430/page/20120125133253970/Default.asp"
        Dim page = Path.Combine(folder, url.Replace("//", "/"))
        Dim opened = Path.Combine(folder, "opened.txt")
        Directory.CreateDirectory(Path.GetDirectoryName(page))
        File.WriteAllText(page, "#!/bin/sh" & vbLf & "echo opened > " & opened & vbLf)
        Process.Start("chmod", "+x " & page).WaitForExit()
        Dim oldPath = Environment.GetEnvironmentVariable("PATH")
        ' ":" is the Unix PATH separator; putting folder first makes the script the program that
        ' is found, and Finally restores PATH.
        Environment.SetEnvironmentVariable("PATH", folder & ":" & oldPath)
        Try
            ShowForm().Dispose()
            Ctl(Of Button)(frm, "btnDownload").PerformClick()
            ' Polls up to 50 times at 100 ms, about 5 seconds, since the script runs in another
            ' process.
            For i = 1 To 50
                If File.Exists(opened) Then Exit For
                Pump(100)
            Next
            Assert.True(File.Exists(opened))
        Finally
            Environment.SetEnvironmentVariable("PATH", oldPath)
        End Try
    End Sub

    <Fact>
    Public Sub LocalUpgradeListsRunsAndCopiesByTheRules()
        ' Of these five files, A01.sql, a02.txt and x.dat are expected in the list, and b.sql and
        ' ab are left out; the two scripts insert IDs 1 and 2 (sum 3), and x.dat is copied to the
        ' program folder.
        Write("A01.sql", "INSERT INTO T_UP VALUES (1, N'一');")
        Write("a02.txt", "INSERT INTO T_UP VALUES (2, N'二');")
        Write("b.sql", "INSERT INTO T_UP VALUES (3, N'三');")
        Write("x.dat", "data")
        Write("ab", "short")
        ' Deleted first so the later read proves that this run copied it.
        Dim copied = Path.Combine(Application.StartupPath, "x.dat")
        File.Delete(copied)
        ShowForm().Dispose()
        ClickLocal(Dialogs.Folder(folder), Dialogs.Yes)
        ' SubItems(1) holds the file name and the item's Text holds the status.
        Dim names = Rows.Cast(Of ListViewItem).Select(Function(r) r.SubItems(1).Text).OrderBy(Function(n) n).ToArray
        Assert.Equal({"A01.sql", "a02.txt", "x.dat"}, names)
        Assert.All(Rows.Cast(Of ListViewItem), Sub(r) Assert.Equal("OK", r.Text))
        Assert.Equal("data", File.ReadAllText(copied))
        File.Delete(copied)
        Assert.Equal(3L, Convert.ToInt64(Db.Scalar("SELECT SUM(ID) FROM T_UP")))
        Assert.False(Ctl(Of Button)(frm, "btnLocal").Enabled)
    End Sub

    <Fact>
    Public Sub ARerunAppliesOnlyPendingRowsAndAnErrorStopsWithItsMessage()
        Write("A01.sql", "INSERT INTO T_UP VALUES (1, N'一');")
        ' The failing middle script: a final count of 3 and sum of 6 (1+2+3) show A01 ran once and
        ' A03 only in the second pass, so the error stopped the first run.
        Write("A02.sql", "INSERT INTO NO_SUCH_TABLE VALUES (2);")
        Write("A03.sql", "INSERT INTO T_UP VALUES (3, N'三');")
        ShowForm().Dispose()
        Dim msgs As List(Of String)
        Using d As New Dialogs(Dialogs.Folder(folder), Dialogs.Yes)
            Ctl(Of Button)(frm, "btnLocal").PerformClick()
            msgs = d.Messages
        End Using
        Assert.Contains(msgs, Function(m) m.Contains("no_such_table"))
        Dim status = Rows.Cast(Of ListViewItem).ToDictionary(Function(r) r.SubItems(1).Text, Function(r) r.Text)
        Assert.Equal("", status("A02.sql"))
        Assert.True(Ctl(Of Button)(frm, "btnLocal").Enabled)
        ' The script is mended; a second run (keeping the list) applies only the rows not yet OK.
        Write("A02.sql", "INSERT INTO T_UP VALUES (2, N'二');")
        ' No keeps the current list, so no folder picker opens; Yes then starts the run.
        ClickLocal(Dialogs.No, Dialogs.Yes)
        Assert.All(Rows.Cast(Of ListViewItem), Sub(r) Assert.Equal("OK", r.Text))
        Assert.Equal(6L, Convert.ToInt64(Db.Scalar("SELECT SUM(ID) FROM T_UP")))
        Assert.Equal(3L, Convert.ToInt64(Db.Scalar("SELECT COUNT(*) FROM T_UP")))
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedRows()
        Write("A01.sql", "SELECT 1;")
        Write("A02.sql", "SELECT 2;")
        Write("A03.sql", "SELECT 3;")
        ShowForm().Dispose()
        ' No declines the run, so the three rows are listed but not executed.
        ClickLocal(Dialogs.Folder(folder), Dialogs.No)
        Assert.Equal(3, Rows.Count)
        Rows(0).Selected = True
        Rows(2).Selected = True
        ' Sent through the protected OnKeyDown as a key press would be; the two selected rows go,
        ' leaving one.
        Raise(Ctl(Of ListView)(frm, "ListView1"), "OnKeyDown", New KeyEventArgs(Keys.Delete))
        Assert.Equal(1, Rows.Count)
    End Sub
End Class
