' The petty-cash account dialog of the settlement and cashier screens: vISNEW 0 opens an account
' for an employee in the month vMONTH ("" = the current month in tbcwparam), 1 changes the type
' of account vITEMID, 2 closes it. OK when done.
Public Class ufrmAdduser
    Public vISNEW As Integer = 0
    Public vITEMID As Long = 0
    Public vMONTH As String = ""
    ''' <summary>
    ''' This holds employees.SYSBH in the same order as cmbEMP's items, so an index in one is the
    ''' index in the other.
    ''' </summary>
    Private ReadOnly empIds As New List(Of Long)

    Private Sub ufrmAdduser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        ' Only staff whose zzzt is 在职 and whose 部門 is not 'away' (a null 部門 counts) are listed.
        Call New SqlOleDb.OleDbDataAdapter("select SYSBH,員工編號,員工姓名 from employees where ifnull(部門,'')<>'away' and zzzt='在职' order by 員工編號", pubConn).Fill(dt)
        For Each row As DataRow In dt.Rows
            empIds.Add(CLng(row("SYSBH")))
            cmbEMP.Items.Add(readValue(row("員工編號"), "") & " " & readValue(row("員工姓名"), ""))
        Next
        If vMONTH.Trim = "" Then
            ' The month string is the two tbcwparam values joined. The insert later takes its
            ' first four characters as N and the rest as Y.
            vMONTH = readValue(getFieldValue("tbcwparam", "valstr", " where namstr='ysnownian'"), "") & readValue(getFieldValue("tbcwparam", "valstr", " where namstr='ysnowyue'"), "")
        End If
        If vISNEW <> 0 Then
            ' If the account's employee is no longer listed, IndexOf returns -1 and nothing is
            ' selected, which then blocks OK. A missing EMPID reads as Val("") = 0.
            cmbEMP.SelectedIndex = empIds.IndexOf(CLng(Val(readValue(execSql("select EMPID from TBYSMONEY where ITEMID=?", vITEMID), ""))))
            Dim hsTyp As String = readValue(execSql("select HSTYP from TBYSMONEY where ITEMID=?", vITEMID), "")
            ' A, B and C map to indexes 0, 1 and 2. Any other letter gives -1, which leaves no
            ' selection.
            If hsTyp <> "" Then cmbHSTYP.SelectedIndex = "ABC".IndexOf(hsTyp)
            cmbEMP.Enabled = False
            cmbHSTYP.Enabled = vISNEW = 1
        End If
        Text = readValue(Choose(vISNEW + 1, "开户", "变更账户", "销户"), ShowTyp) & " " & vMONTH
        btnOK.Text = readValue(Choose(vISNEW + 1, "确认开户", "确认变更", "确认销户"), ShowTyp)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If cmbEMP.SelectedIndex < 0 Or cmbHSTYP.SelectedIndex < 0 Then
            MsgBox(readValue("请选择人员和账户类别！", ShowTyp))
            Exit Sub
        End If
        ' The item text must start with a three-character prefix; hsNam is the rest of it.
        Dim hsTyp As String = "ABC".Substring(cmbHSTYP.SelectedIndex, 1)
        Dim hsNam As String = cmbHSTYP.Text.Substring(3)
        ' Only one open (FREOK=0) type-A account may exist per month. ITEMID<>? leaves out the
        ' account being changed; when opening, vITEMID is 0. Closing an account skips this check.
        If vISNEW < 2 And hsTyp = "A" And execSql("select ITEMID from TBYSMONEY where FREOK=0 and HSTYP='A' and ITEMID<>? and YER=?", vITEMID, vMONTH) IsNot Nothing Then
            MsgBox(readValue("出纳账户只能开通一个！", ShowTyp))
            Exit Sub
        End If
        If vISNEW = 0 Then
            ' An employee may have only one open account per month.
            If execSql("select ITEMID from TBYSMONEY where FREOK=0 and EMPID=? and YER=?", empIds(cmbEMP.SelectedIndex), vMONTH) IsNot Nothing Then
                MsgBox(readValue("此人员已开通备用金账户！", ShowTyp))
                Exit Sub
            End If
            ' The department is looked up by code. If there is none, BMID becomes 0 and BMNAM
            ' takes e.DEPT.
            execSql("insert into TBYSMONEY (YER,BMID,BMNAM,EMPID,EMPNAM,HSTYP,HSTYPNAM,FREOK,N,Y) select ?,ifnull(d.sysid,0),ifnull(d.部門名稱,e.DEPT),e.SYSBH,e.員工姓名,?,?,0,?,? " & _
                    "from employees e left join departments d on d.部門編號=e.部門 where e.SYSBH=?", vMONTH, hsTyp, hsNam, Val(Strings.Left(vMONTH, 4)), Val(Mid(vMONTH, 5)), empIds(cmbEMP.SelectedIndex))
            ' E3 and E3ITEM get the row's own ITEMID, which exists only after the insert. Any
            ' other row still null is filled the same way.
            execSql("update TBYSMONEY set E3=ITEMID,E3ITEM=ITEMID where E3ITEM is null")
        ElseIf vISNEW = 1 Then
            execSql("update TBYSMONEY set HSTYP=?,HSTYPNAM=? where ITEMID=?", hsTyp, hsNam, vITEMID)
        Else
            execSql("update TBYSMONEY set FREOK=1 where ITEMID=?", vITEMID)
        End If
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ' Runs sql with its ? parameters; the first value it selects, if any.
    Private Function execSql(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Dim cmd As New SqlOleDb.OleDbCommand(sql, pubConn)
        For Each v As Object In values
            cmd.Parameters.AddWithValue("?", v)
        Next
        Return cmd.ExecuteScalar()
    End Function
End Class
