' Deletes saved report query settings: one user's rows for a module and report when an employee
' number is given, otherwise every user's rows plus the default rows for a named report.
Partial Public Class ufrmSX
    '----------删除指定功能的报表信息
    Private Sub delRepInfo(ByVal modBH As String, ByVal strRep As String, ByVal strEmpno As String)
        Dim strSQL As String = ""

        ' A non-blank employee number takes priority, and whitespace-only input counts as blank.
        If strEmpno.Trim <> "" Then
            '----删除用户自定义的信息
            strSQL = "delete from tbsysfindyh where (gh=" & AddYh(strEmpno, 3) & ") and (bh=" & _
                NumLiteral(modBH) & ") and (findnam=N" & AddYh(strRep, 3) & ")"
            ExecSQL(strSQL, False, Nothing, True, Nothing)
        Else
            '----如果指定报表，则删除报表内所有用户的自定义信息
            If strRep.Trim <> "" Then
                '----删除用户自定义的信息
                strSQL = "delete from tbsysfindyh where (bh=" & _
                    NumLiteral(modBH) & ") and (findnam=N" & AddYh(strRep, 3) & ")"
                ExecSQL(strSQL, False, Nothing, True, Nothing)

                '----删除缺省的信息
                strSQL = "delete from tbsysfind where (findnam=N" & AddYh(strRep, 3) & ")"
                ' Default rows are matched by report name alone, not by module number.
                ExecSQL(strSQL, False, Nothing, True, Nothing)
            Else
                ' Reached only when both employee number and report name are blank, so nothing is
                ' deleted.
                MsgBox(readValue("不可知错误", ShowTyp))
            End If
        End If
    End Sub

    ''' <summary>
    ''' The module number is parsed as an invariant Decimal before going into the SQL, so " 1,000 "
    ''' becomes "1000", and non-numeric text throws FormatException instead.
    ''' </summary>
    Private Function NumLiteral(ByVal strValue As String) As String
        Return Decimal.Parse(strValue.Trim, System.Globalization.NumberStyles.Number, _
            System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
End Class
