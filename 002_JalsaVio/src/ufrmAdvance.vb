Imports SqlOleDb

' The advanced query: each row is a condition on a column of the table or view pubStrTmp1 (an
' operator, a value, and 并且/或者 to the next row). OK leaves the conditions in pubStrTmp2 as a
' where expression (without "where"); Cancel leaves pubStrTmp2 as the caller cleared it ("").
Public Class ufrmAdvance
    ' The operators as shown and their SQL; the last two take no value.
    Private ReadOnly operNam() As String = {"=", "<>", ">", ">=", "<", "<=", "包含", "不包含", "为空", "不为空"}
    Private ReadOnly operSql() As String = {"=", "<>", ">", ">=", "<", "<=", " like ", " not like ", " is null", " is not null"}
    ' Column shown → column name, and whether the column holds text (its values get the N prefix).
    Private ReadOnly colNam As New Hashtable
    Private ReadOnly colText As New Hashtable

    Private Sub ufrmAdvance_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rd As OleDbDataReader = Nothing
        ExecSQL("select * from " & pubStrTmp1 & " where 1=2", True, rd, True, Nothing)
        For i As Integer = 0 To rd.FieldCount - 1
            Dim strHead As String = readValue(rd.GetName(i), ShowTyp)
            If colNam.ContainsKey(strHead) Then Continue For
            colNam.Add(strHead, rd.GetName(i))
            colText.Add(strHead, rd.GetFieldType(i) Is GetType(String))
            colField.Items.Add(strHead)
        Next
        rd.Close()
        For Each strOper As String In operNam
            colOper.Items.Add(readValue(strOper, ShowTyp))
        Next
        colLogic.Items.Add(readValue("并且", ShowTyp))
        colLogic.Items.Add(readValue("或者", ShowTyp))
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        dgvCond.EndEdit()
        Dim strExp As String = ""
        Dim strLogic As String = ""
        For Each MyRow As DataGridViewRow In dgvCond.Rows
            Dim strHead As String = readValue(MyRow.Cells("colField").Value, "")
            If MyRow.IsNewRow Or Not colNam.ContainsKey(strHead) Then Continue For
            ' A row without an operator compares with "=".
            Dim iOper As Integer = Math.Max(0, colOper.Items.IndexOf(readValue(MyRow.Cells("colOper").Value, "")))
            Dim strValue As String = readValue(MyRow.Cells("colValue").Value, "").Replace("'", "''")
            Dim strCond As String = colNam(strHead) & operSql(iOper)
            If iOper = 6 Or iOper = 7 Then
                strCond &= "N" & FormatLike(strValue)
            ElseIf iOper < 6 Then
                strCond &= returnStr(colText(strHead), "N", "") & AddYh(strValue, 3)
            End If
            strExp &= strLogic & strCond
            ' The row's 并且/或者 joins it to the next condition; "and" when none is chosen.
            strLogic = returnStr(colLogic.Items.IndexOf(readValue(MyRow.Cells("colLogic").Value, "")) = 1, " or ", " and ")
        Next
        ' Bracketed, so that the callers' " and " after it binds to the whole expression.
        pubStrTmp2 = returnStr(strExp = "", "", "(" & strExp & ")")
        Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        pubStrTmp2 = ""
        Close()
    End Sub
End Class
