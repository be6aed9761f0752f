' Part of the SqlOleDb stand-in over MariaDB: turns the code's T-SQL into MariaDB's dialect,
' rewriting only what MariaDB does not take, always outside string literals and comments:
'   isnull(a,b) -> ifnull(a,b); getdate() -> now();
'   convert(type, x) -> cast(x as type'); convert(type, x, 23) -> date_format(x,'%Y-%m-%d');
'   cast(x as type) -> cast(x as type') where type' is MariaDB's name (varchar/nvarchar/char ->
'   char, int -> signed, money -> decimal(19,4), float -> double, ...);
'   select [distinct] top n ... -> select ... limit n (the limit goes where that select ends: the
'   closing parenthesis, a ";", a "union" or the end);
'   a + b + ... -> concat(a, b, ...) when one of the operands is a string literal, a convert or
'   cast to char, a date_format() or a concat(); other "+" stay additions;
'   delete T ... -> delete from T ...; [name] -> `name`; a backslash in a literal stays a backslash;
'   show as a column name -> `show`.
' Statements MariaDB has no counterpart for run here instead (RunSpecial): EXEC sp_attach_db,
' BACKUP DATABASE, RESTORE DATABASE; "use master" and "alter database ... set single_user /
' multi_user" do nothing. A text is cut into tokens and parenthesised parts become nested lists;
' each rule works on one list after the lists inside it.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports MySqlConnector

Friend Module TSql

    ' Words that end the operands of a "+".
    Private ReadOnly Keywords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "select", "from", "where", "and", "or", "not", "on", "as", "when", "then", "else", "end", "case",
        "like", "between", "in", "is", "by", "having", "set", "values", "union", "all", "distinct", "top",
        "limit", "order", "group", "into", "exists", "escape", "asc", "desc", "join", "update", "delete",
        "insert", "return", "if", "begin", "declare", "print", "exec", "execute"}

    Private ReadOnly SpecialStatement As New Regex("^\s*(exec(ute)?\s+sp_attach_db\b|backup\s+database\b|restore\s+database\b|use\s+master\s*$|alter\s+database\s+\S+\s+set\s+(single_user|multi_user|restricted_user)\b)", RegexOptions.IgnoreCase)

    ' Cuts a script into the batches that run one by one: at lines holding only GO, and, after a
    ' line "DELIMITER x", at each line ending in x (the statements of procedures keep their ";").
    Friend Function Batches(ByVal text As String) As List(Of String)
        Dim list As New List(Of String)
        If Not Regex.IsMatch(text, "^\s*(go|delimiter\s+\S+)\s*$", RegexOptions.IgnoreCase Or RegexOptions.Multiline) Then
            list.Add(text)
            Return list
        End If
        Dim delimiter As String = ";"
        Dim batch As New StringBuilder()
        For Each line As String In text.Replace(vbCrLf, vbLf).Split(ControlChars.Lf)
            Dim t As String = line.Trim()
            Dim m As Match = Regex.Match(t, "^delimiter\s+(\S+)$", RegexOptions.IgnoreCase)
            If m.Success OrElse t.ToLower() = "go" Then
                If batch.ToString().Trim() <> "" Then list.Add(batch.ToString())
                batch.Clear()
                If m.Success Then delimiter = m.Groups(1).Value
            ElseIf delimiter <> ";" AndAlso t.EndsWith(delimiter) Then
                batch.AppendLine(t.Substring(0, t.Length - delimiter.Length))
                list.Add(batch.ToString())
                batch.Clear()
            Else
                batch.AppendLine(line)
            End If
        Next
        If batch.ToString().Trim() <> "" Then list.Add(batch.ToString())
        Return list
    End Function

    ' One T-SQL batch in MariaDB's dialect, cut into chunks: each special statement alone, the
    ' statements between them together.
    Friend Function Translate(ByVal batch As String) As List(Of String)
        Dim i As Integer = 0
        Dim items As List(Of Object) = Parse(Tokenize(batch), i, False)
        Rewrite(items)
        Dim chunks As New List(Of String)
        Dim normal As New StringBuilder()
        Dim statement As New StringBuilder()
        For n As Integer = 0 To items.Count
            If n < items.Count AndAlso Not Equals(items(n), ";") Then
                Emit(items(n), statement)
                Continue For
            End If
            Dim s As String = statement.ToString()
            statement.Clear()
            If IsSpecial(s) Then
                If normal.ToString().Trim() <> "" Then chunks.Add(normal.ToString())
                normal.Clear()
                chunks.Add(s.Trim())
            Else
                normal.Append(s)
                If n < items.Count Then normal.Append(";")
            End If
        Next
        If normal.ToString().Trim() <> "" OrElse chunks.Count = 0 Then chunks.Add(normal.ToString())
        Return chunks
    End Function

    Friend Function IsSpecial(ByVal statement As String) As Boolean
        Return SpecialStatement.IsMatch(statement)
    End Function

    ' ---- tokens and nested lists ----

    Private Function Tokenize(ByVal sql As String) As List(Of String)
        Dim tokens As New List(Of String)
        Dim i As Integer = 0
        While i < sql.Length
            Dim c As Char = sql(i)
            Dim j As Integer
            If c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "'"c) Then
                j = EndQuote(sql, sql.IndexOf("'"c, i) + 1, "'"c)
                ' T-SQL knows no backslash escapes; MariaDB needs the backslash doubled.
                tokens.Add(sql.Substring(i, j - i).Replace("\", "\\"))
            ElseIf c = """"c OrElse c = "`"c Then
                j = EndQuote(sql, i + 1, c)
                tokens.Add(sql.Substring(i, j - i))
            ElseIf c = "["c Then
                j = EndQuote(sql, i + 1, "]"c)
                tokens.Add("`" & sql.Substring(i + 1, Math.Max(0, j - i - 2)).Replace("]]", "]").Replace("`", "``") & "`")
            ElseIf c = "-"c AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "-"c Then
                j = sql.IndexOf(ControlChars.Lf, i)
                If j < 0 Then j = sql.Length
                tokens.Add(sql.Substring(i, j - i))
            ElseIf c = "/"c AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "*"c Then
                j = sql.IndexOf("*/", i + 2)
                j = If(j < 0, sql.Length, j + 2)
                tokens.Add(sql.Substring(i, j - i))
            ElseIf Char.IsWhiteSpace(c) Then
                j = i + 1
                While j < sql.Length AndAlso Char.IsWhiteSpace(sql(j))
                    j += 1
                End While
                tokens.Add(sql.Substring(i, j - i))
            ElseIf IsWordChar(c) Then
                j = i + 1
                While j < sql.Length AndAlso IsWordChar(sql(j))
                    j += 1
                End While
                tokens.Add(sql.Substring(i, j - i))
            ElseIf i + 1 < sql.Length AndAlso Array.IndexOf(New String() {"<>", "<=", ">=", "!="}, sql.Substring(i, 2)) >= 0 Then
                j = i + 2
                tokens.Add(sql.Substring(i, 2))
            Else
                j = i + 1
                tokens.Add(c.ToString())
            End If
            i = j
        End While
        Return tokens
    End Function

    ' The position after the quote that closes a quoted part (doubled quotes stay inside).
    Private Function EndQuote(ByVal s As String, ByVal k As Integer, ByVal q As Char) As Integer
        Do
            Dim e As Integer = s.IndexOf(q, k)
            If e < 0 Then Return s.Length
            If e + 1 < s.Length AndAlso s(e + 1) = q Then
                k = e + 2
            Else
                Return e + 1
            End If
        Loop
    End Function

    Private Function IsWordChar(ByVal c As Char) As Boolean
        Return Char.IsLetterOrDigit(c) OrElse "_@#$.".IndexOf(c) >= 0
    End Function

    ' Tokens up to the matching ")" (or the end); a parenthesised part becomes a nested list.
    Private Function Parse(ByVal tokens As List(Of String), ByRef i As Integer, ByVal nested As Boolean) As List(Of Object)
        Dim items As New List(Of Object)
        While i < tokens.Count
            Dim t As String = tokens(i)
            i += 1
            If t = "(" Then
                items.Add(Parse(tokens, i, True))
            ElseIf t = ")" AndAlso nested Then
                Return items
            Else
                items.Add(t)
            End If
        End While
        Return items
    End Function

    Private Sub Emit(ByVal item As Object, ByVal sb As StringBuilder)
        Dim group As List(Of Object) = TryCast(item, List(Of Object))
        If group Is Nothing Then
            sb.Append(CStr(item))
            Return
        End If
        sb.Append("(")
        For Each it As Object In group
            Emit(it, sb)
        Next
        sb.Append(")")
    End Sub

    Private Function Text(ByVal items As List(Of Object)) As String
        Dim sb As New StringBuilder()
        For Each it As Object In items
            Emit(it, sb)
        Next
        Return sb.ToString().Trim()
    End Function

    Private Function IsWord(ByVal item As Object, ByVal word As String) As Boolean
        Return TypeOf item Is String AndAlso String.Equals(CStr(item), word, StringComparison.OrdinalIgnoreCase)
    End Function

    ' Blank: white space or a comment.
    Private Function IsBlank(ByVal item As Object) As Boolean
        Dim s As String = TryCast(item, String)
        Return s IsNot Nothing AndAlso (s.Trim() = "" OrElse s.StartsWith("--") OrElse s.StartsWith("/*"))
    End Function

    ' The index of the next item that is not blank, or -1.
    Private Function NextIndex(ByVal items As List(Of Object), ByVal i As Integer) As Integer
        For k As Integer = i + 1 To items.Count - 1
            If Not IsBlank(items(k)) Then Return k
        Next
        Return -1
    End Function

    Private Function Trimmed(ByVal items As List(Of Object)) As List(Of Object)
        Return items.SkipWhile(AddressOf IsBlank).Reverse().SkipWhile(AddressOf IsBlank).Reverse().ToList()
    End Function

    ' The parts of a list between its top-level commas.
    Private Function Args(ByVal items As List(Of Object)) As List(Of List(Of Object))
        Dim parts As New List(Of List(Of Object)) From {New List(Of Object)}
        For Each it As Object In items
            If Equals(it, ",") Then parts.Add(New List(Of Object)) Else parts(parts.Count - 1).Add(it)
        Next
        Return parts
    End Function

    ' ---- the rules ----

    Private Sub Rewrite(ByVal items As List(Of Object))
        For Each it As Object In items
            If TypeOf it Is List(Of Object) Then Rewrite(CType(it, List(Of Object)))
        Next
        Functions(items)
        Top(items)
        DeleteFrom(items)
        Reserved(items)
        Concat(items)
    End Sub

    ' SHOW is a column name to SQL Server but a statement to MariaDB: unless a SHOW statement's
    ' word follows it, it is quoted.
    Private ReadOnly ShowWords As String() = {"tables", "databases", "columns", "create", "variables", "status", "full", "index", "grants", "warnings", "errors"}

    Private Sub Reserved(ByVal items As List(Of Object))
        For i As Integer = 0 To items.Count - 1
            If Not IsWord(items(i), "show") Then Continue For
            Dim k As Integer = NextIndex(items, i)
            If k >= 0 AndAlso TypeOf items(k) Is String AndAlso ShowWords.Contains(CStr(items(k)).ToLower()) Then Continue For
            items(i) = "`" & CStr(items(i)) & "`"
        Next
    End Sub

    ' isnull, getdate, convert and cast: a name followed by its parenthesised arguments.
    Private Sub Functions(ByVal items As List(Of Object))
        Dim i As Integer = -1
        While i + 1 < items.Count
            i += 1
            Dim name As String = TryCast(items(i), String)
            Dim g As Integer = NextIndex(items, i)
            If name Is Nothing OrElse g < 0 OrElse Not TypeOf items(g) Is List(Of Object) Then Continue While
            Dim group As List(Of Object) = CType(items(g), List(Of Object))
            Select Case name.ToLower()
                Case "isnull" : items(i) = "ifnull"
                Case "getdate" : items(i) = "now"
                Case "convert" : items(i) = ConvertCall(group)
                Case "cast" : CastType(group)
                Case Else : Continue While
            End Select
            items.RemoveRange(i + 1, g - i - 1)
        End While
    End Sub

    ' convert(type, x[, style]): rewrites the arguments in place to those of cast(x as type') or
    ' date_format(x,'%Y-%m-%d') (style 23) and returns that name; other styles are dropped.
    Private Function ConvertCall(ByVal group As List(Of Object)) As String
        Dim parts As List(Of List(Of Object)) = Args(group)
        If parts.Count < 2 Then Return "convert"
        Dim name As String = "cast"
        Dim call_ As New List(Of Object)(parts(1))
        If parts.Count > 2 AndAlso Text(parts(2)) = "23" Then
            name = "date_format"
            call_.AddRange(New Object() {",", "'%Y-%m-%d'"})
        Else
            call_.AddRange(New Object() {" as ", MapType(Text(parts(0)))})
        End If
        group.Clear()
        group.AddRange(call_)
        Return name
    End Function

    ' cast(x as type): MariaDB's name for the type.
    Private Sub CastType(ByVal group As List(Of Object))
        Dim k As Integer = group.FindLastIndex(Function(it) IsWord(it, "as"))
        If k < 0 Then Return
        Dim type As String = Text(group.GetRange(k + 1, group.Count - k - 1))
        group.RemoveRange(k + 1, group.Count - k - 1)
        group.Add(" " & MapType(type))
    End Sub

    Private Function MapType(ByVal type As String) As String
        Dim m As Match = Regex.Match(type, "^(\w+)\s*(\(.*\))?$")
        If Not m.Success Then Return type
        Dim size As String = m.Groups(2).Value.Replace(" ", "")
        Select Case m.Groups(1).Value.ToLower()
            Case "varchar", "nvarchar", "char", "nchar", "text", "ntext"
                Return If(size = "" OrElse size.ToLower() = "(max)", "char", "char" & size)
            Case "int", "integer", "bigint", "smallint", "tinyint", "bit" : Return "signed"
            Case "money", "smallmoney" : Return "decimal(19,4)"
            Case "decimal", "numeric" : Return If(size = "", "decimal(19,4)", "decimal" & size)
            Case "float", "real" : Return "double"
            Case "datetime", "smalldatetime", "datetime2" : Return "datetime"
        End Select
        Return type
    End Function

    ' select [distinct] top n ... -> select ... limit n, the limit where that select ends.
    Private Sub Top(ByVal items As List(Of Object))
        Dim i As Integer = -1
        While i + 1 < items.Count
            i += 1
            If Not IsWord(items(i), "select") Then Continue While
            Dim k As Integer = NextIndex(items, i)
            If k >= 0 AndAlso (IsWord(items(k), "distinct") OrElse IsWord(items(k), "all")) Then k = NextIndex(items, k)
            If k < 0 OrElse Not IsWord(items(k), "top") Then Continue While
            Dim n As Integer = NextIndex(items, k)
            If n < 0 Then Continue While
            Dim count As String = If(TypeOf items(n) Is List(Of Object), Text(CType(items(n), List(Of Object))), CStr(items(n)))
            If Not Regex.IsMatch(count, "^\d+$") Then Continue While
            Dim e As Integer = n + 1
            While e < items.Count AndAlso Not (Equals(items(e), ";") OrElse IsWord(items(e), "union"))
                e += 1
            End While
            While e - 1 > n AndAlso IsBlank(items(e - 1))
                e -= 1
            End While
            items.Insert(e, " limit " & count)
            items.RemoveRange(k, n - k + 1)
        End While
    End Sub

    ' delete T ... -> delete from T ... at the start of a statement.
    Private Sub DeleteFrom(ByVal items As List(Of Object))
        Dim start As Boolean = True
        Dim i As Integer = -1
        While i + 1 < items.Count
            i += 1
            If IsBlank(items(i)) Then Continue While
            If start AndAlso IsWord(items(i), "delete") Then
                Dim k As Integer = NextIndex(items, i)
                If k >= 0 AndAlso TypeOf items(k) Is String AndAlso Not IsWord(items(k), "from") AndAlso Not IsWord(items(k), "top") AndAlso (Char.IsLetter(CStr(items(k))(0)) OrElse "_`#".IndexOf(CStr(items(k))(0)) >= 0) Then
                    items.Insert(k, "from ")
                End If
            End If
            start = Equals(items(i), ";")
        End While
    End Sub

    ' a + b + ... -> concat(a, b, ...) when an operand is a string. The operands of one chain lie
    ' between commas, ";", comparisons and keywords.
    Private Sub Concat(ByVal items As List(Of Object))
        Dim bounds As New List(Of Integer) From {-1}
        For i As Integer = 0 To items.Count - 1
            Dim s As String = TryCast(items(i), String)
            If s IsNot Nothing AndAlso (Array.IndexOf(New String() {",", ";", "=", "<", ">", "<>", "!=", "<=", ">="}, s) >= 0 OrElse Keywords.Contains(s)) Then bounds.Add(i)
        Next
        bounds.Add(items.Count)
        For b As Integer = bounds.Count - 1 To 1 Step -1
            ConcatChain(items, bounds(b - 1) + 1, bounds(b))
        Next
    End Sub

    Private Sub ConcatChain(ByVal items As List(Of Object), ByVal first As Integer, ByVal upto As Integer)
        Dim operands As New List(Of List(Of Object)) From {New List(Of Object)}
        For i As Integer = first To upto - 1
            If Equals(items(i), "+") Then operands.Add(New List(Of Object)) Else operands(operands.Count - 1).Add(items(i))
        Next
        If operands.Count < 2 OrElse operands.Any(Function(o) Trimmed(o).Count = 0) OrElse Not operands.Any(AddressOf IsString) Then Return
        Dim lead As List(Of Object) = operands(0).TakeWhile(AddressOf IsBlank).ToList()
        Dim last As List(Of Object) = operands(operands.Count - 1)
        Dim trail As List(Of Object) = last.AsEnumerable().Reverse().TakeWhile(AddressOf IsBlank).Reverse().ToList()
        Dim group As New List(Of Object)
        For Each o As List(Of Object) In operands
            If group.Count > 0 Then group.Add(", ")
            group.AddRange(Trimmed(o))
        Next
        Dim chain As New List(Of Object)(lead)
        chain.Add("concat")
        chain.Add(group)
        chain.AddRange(trail)
        items.RemoveRange(first, upto - first)
        items.InsertRange(first, chain)
    End Sub

    ' A string operand: a literal, or a call of concat, date_format or a cast to char.
    Private Function IsString(ByVal operand As List(Of Object)) As Boolean
        Dim o As List(Of Object) = Trimmed(operand)
        If o.Count = 1 AndAlso TypeOf o(0) Is String Then Return Regex.IsMatch(CStr(o(0)), "^N?'", RegexOptions.IgnoreCase)
        If o.Count <> 2 OrElse Not TypeOf o(1) Is List(Of Object) Then Return False
        If IsWord(o(0), "concat") OrElse IsWord(o(0), "date_format") Then Return True
        Return IsWord(o(0), "cast") AndAlso Regex.IsMatch(Text(CType(o(1), List(Of Object))), "\sas\s+char\b", RegexOptions.IgnoreCase)
    End Function

    ' ---- statements run here ----

    Friend Sub RunSpecial(ByVal statement As String, ByVal conn As OleDbConnection, ByVal session As MySqlConnection)
        Dim m As Match = Regex.Match(statement, "^\s*(backup|restore)\s+database\s+`?([^\s`]+)`?\s+(to|from)\s+disk\s*=\s*N?'((?:[^']|'')*)'", RegexOptions.IgnoreCase)
        If Regex.IsMatch(statement, "^\s*exec(ute)?\s+sp_attach_db\b", RegexOptions.IgnoreCase) Then
            Attach(Literal(statement, "@dbname"), Literal(statement, "@filename1"), conn, session)
        ElseIf m.Success AndAlso m.Groups(1).Value.ToLower() = "backup" Then
            Tool("mariadb-dump", "--routines --triggers --single-transaction --result-file=" & Quote(LocalPath(m.Groups(4).Value)) & " " & Quote(m.Groups(2).Value), conn, Nothing)
        ElseIf m.Success Then
            Restore(m.Groups(2).Value, LocalPath(m.Groups(4).Value), conn, session)
        ElseIf Regex.IsMatch(statement, "^\s*(backup|restore)\b", RegexOptions.IgnoreCase) Then
            Throw New NotSupportedException("SqlOleDb: only BACKUP/RESTORE DATABASE db TO/FROM DISK = 'file' is supported.")
        End If
    End Sub

    ' The text of "@name = N'...'" in an EXEC.
    Private Function Literal(ByVal statement As String, ByVal name As String) As String
        Dim m As Match = Regex.Match(statement, Regex.Escape(name) & "\s*=\s*N?'((?:[^']|'')*)'", RegexOptions.IgnoreCase)
        If Not m.Success Then Throw New ArgumentException("SqlOleDb: sp_attach_db needs " & name & ".")
        Return LocalPath(m.Groups(1).Value)
    End Function

    ' A path as a literal held it (quotes and backslashes doubled), in this system's form.
    Private Function LocalPath(ByVal literal As String) As String
        Dim path As String = literal.Replace("''", "'").Replace("\\", "\")
        If IO.Path.DirectorySeparatorChar = "/"c Then path = path.Replace("\", "/")
        Return path
    End Function

    Private Function Quote(ByVal arg As String) As String
        Return """" & arg & """"
    End Function

    Private Sub Execute(ByVal sql As String, ByVal session As MySqlConnection)
        Using cmd As New MySqlCommand(sql, session)
            cmd.CommandTimeout = 0
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' sp_attach_db: an absent database is created and filled by the MariaDB script that sits beside
    ' the named data file, with its name and the extension .sql. A present one is left as it is.
    Private Sub Attach(ByVal db As String, ByVal dataFile As String, ByVal conn As OleDbConnection, ByVal session As MySqlConnection)
        Using cmd As New MySqlCommand("select count(*) from information_schema.schemata where schema_name = @db", session)
            cmd.Parameters.AddWithValue("@db", db)
            If Convert.ToInt64(cmd.ExecuteScalar()) > 0 Then Return
        End Using
        Dim script As String = File.ReadAllText(Path.Combine(Path.GetDirectoryName(dataFile), Path.GetFileNameWithoutExtension(dataFile) & ".sql"))
        Execute("create database `" & db & "`", session)
        Try
            Dim settings As New MySqlConnectionStringBuilder(conn.Settings.ConnectionString)
            settings.Database = db
            Using c As New MySqlConnection(settings.ConnectionString)
                c.Open()
                For Each batch As String In Batches(script)
                    If batch.Trim() <> "" Then Execute(batch, c)
                Next
            End Using
        Catch
            Execute("drop database `" & db & "`", session)
            Throw
        End Try
    End Sub

    ' RESTORE: the database is made anew from a file that BACKUP wrote.
    Private Sub Restore(ByVal db As String, ByVal file As String, ByVal conn As OleDbConnection, ByVal session As MySqlConnection)
        If Not IO.File.Exists(file) Then Throw New FileNotFoundException("SqlOleDb: no backup file " & file, file)
        Execute("drop database if exists `" & db & "`", session)
        Execute("create database `" & db & "`", session)
        Tool("mariadb", Quote(db), conn, file)
        If String.Equals(db, conn.Catalog, StringComparison.OrdinalIgnoreCase) Then session.ChangeDatabase(db)
    End Sub

    ' Runs a MariaDB client program against the connection's server, as its user; input is a file
    ' fed to its standard input.
    Private Sub Tool(ByVal program As String, ByVal arguments As String, ByVal conn As OleDbConnection, ByVal input As String)
        Dim s As MySqlConnectionStringBuilder = conn.Settings
        Dim info As New ProcessStartInfo(program, "--protocol=tcp --host=" & Quote(s.Server) & " --port=" & s.Port & " --user=" & Quote(s.UserID) & " " & arguments)
        info.UseShellExecute = False
        info.RedirectStandardError = True
        info.RedirectStandardInput = input IsNot Nothing
        info.EnvironmentVariables("MYSQL_PWD") = s.Password
        Using p As Process = Process.Start(info)
            Dim errors As Threading.Tasks.Task(Of String) = p.StandardError.ReadToEndAsync()
            If input IsNot Nothing Then
                Try
                    Using f As FileStream = IO.File.OpenRead(input)
                        f.CopyTo(p.StandardInput.BaseStream)
                    End Using
                    p.StandardInput.Close()
                Catch ex As IOException
                End Try
            End If
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New InvalidOperationException(program & ": " & errors.Result)
        End Using
    End Sub
End Module
