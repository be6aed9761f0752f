' Test helper (tests/SetupRun): the login's first-run setup as a new machine runs it, in a process
' of its own because the setup ends by Application.Restart. Arguments: server, user, password and
' folder (txtS1..txtS4). Prints the message boxes shown and the HKCU\FYERP values; the restarted
' run prints "restarted" and exits at once.
Public Module SetupRun
    Public Sub Main(args() As String)
        If Environment.GetEnvironmentVariable("SETUPRUN_STARTED") = "1" Then Console.WriteLine("restarted") : Return
        Environment.SetEnvironmentVariable("SETUPRUN_STARTED", "1")
        Dim login As New RALBETRA.ufrmLogin
        For i As Integer = 0 To 3
            Ctl(Of TextBox)(login, "txtS" & (i + 1)).Text = args(i)
        Next
        Using d As New Dialogs
            Raise(Ctl(Of Button)(login, "btnSetup"), "OnClick", EventArgs.Empty)
            d.Messages.ForEach(AddressOf Console.WriteLine)
        End Using
        Dim key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("FYERP")
        If key IsNot Nothing Then Console.WriteLine(String.Join("|", key.GetValue("SERVERNAM"), key.GetValue("USER"), key.GetValue("PWD")))
    End Sub
End Module
