Imports SqlOleDb
Imports Microsoft.Win32

' Shared state and helpers of every part: the connection, the shared readers and commands, SQL
' helpers and the language of the texts shown.
Public Module sysUtils
    ' "J" shows texts in simplified Chinese, "F" in traditional.
    Public ShowTyp As String = "J"
    Public pubConn As New OleDbConnection
    Public pubRead1 As OleDbDataReader
    Public pubRead2 As OleDbDataReader
    Public pubComm1 As OleDbCommand
    Public pubComm2 As OleDbCommand

    ' Nothing and DBNull read as ""; "J" converts Chinese text to simplified, "F" to traditional,
    ' "" leaves it as it is.
    Public Function readValue(ByVal value As Object, Optional ByVal typ As String = "") As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Select Case typ
            Case "J" : Return OpenCC.Converter.Convert(value.ToString, "t2s.json")
            Case "F" : Return OpenCC.Converter.Convert(value.ToString, "s2t.json")
        End Select
        Return value.ToString
    End Function

    ' Opens pubConn; with no connection string set it is built from HKCU\FYERP as the login builds it.
    Private Sub openConn()
        If pubConn.ConnectionString = "" Then
            Dim key1 As RegistryKey = Registry.CurrentUser.OpenSubKey("FYERP")
            If key1 IsNot Nothing Then
                pubConn.ConnectionString = "Provider=SQLOLEDB;" & _
                            "Data Source=" & readValue(key1.GetValue("SERVERNAM"), "") & _
                            ";Password=" & readValue(key1.GetValue("PWD"), "") & _
                            ";User ID=" & readValue(key1.GetValue("USER"), "") & _
                            ";Initial Catalog=JYFY1;ConnectionTimeout=0"
            End If
        End If
        If pubConn.State <> ConnectionState.Open Then pubConn.Open()
    End Sub

    ' Runs strSql on pubConn: a query leaves its reader in rdRead, anything else (a whole script
    ' too) runs as a non-query. The command run is left in cmdComm; the reader given is closed
    ' first. Errors are thrown to the caller.
    Public Sub ExecSQL(ByVal strSql As String, Optional ByVal blQuery As Boolean = False, Optional ByRef rdRead As OleDbDataReader = Nothing, Optional ByVal blClose As Boolean = True, Optional ByRef cmdComm As OleDbCommand = Nothing)
        If rdRead IsNot Nothing AndAlso Not rdRead.IsClosed Then rdRead.Close()
        openConn()
        cmdComm = New OleDbCommand(strSql, pubConn)
        cmdComm.CommandTimeout = 0
        If blQuery Then
            rdRead = cmdComm.ExecuteReader()
        Else
            cmdComm.ExecuteNonQuery()
        End If
    End Sub
End Module
