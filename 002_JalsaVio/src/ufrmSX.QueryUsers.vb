Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel.XlPaperSize
Imports SqlOleDb
Imports Microsoft.Win32
Imports System.Timers
Partial Public Class ufrmSX
    Inherits ufrmCommon

    ''' <summary>
    ''' Looks up one employee by number or by name and records them for this form's Tag in
    ''' tbsysfindyh, adding them once to lvYH. When lv is Nothing, a single row goes in with strRep
    ''' as findnam. Otherwise one row goes in per checked item of lv, with findnam taken from that
    ''' item's column 1, and strRep is not used.
    ''' </summary>
    Private Sub addEmp(ByVal strGH As String, ByVal lv As ListView, ByVal strRep As String, ByVal lvYH As ListView)
        Dim bExis As Boolean = False
        Dim int1, int2 As Integer
        Dim lvTmp As ListViewItem
        Dim strYHNAME, strGHTmp As String
        strGHTmp = ""
        strYHNAME = ""
        int2 = 0
        ' The same typed text is matched against both 工號 and 員工姓名, and employees in department
        ' 'away' are left out, so either an exact number or an exact name finds the person.
        ExecSQL("select 工號,員工姓名,SYSBH from employees where (部門<>N'away') and ((工號=N" & AddYh(strGH, 3) & ") or (員工姓名=N" & AddYh(strGH, 3) & "))", True, pubRead1, True, Nothing)
        ' If several rows match, such as two employees sharing a name, each pass overwrites the
        ' three values, so the last row read is the one used. With no match strGHTmp stays empty
        ' and nothing below is written.
        Do While pubRead1.Read
            strGHTmp = readValue(pubRead1.GetValue(0), "")
            strYHNAME = readValue(pubRead1.GetValue(1), "")
            int2 = CInt(readValue(pubRead1.GetValue(2), ""))
        Loop
        ' Duplicate check against column 1 of lvYH, which holds the employee number in rows built
        ' both here and by getEmp. A number already listed is neither inserted again nor shown
        ' twice.
        For int1 = 0 To lvYH.Items.Count - 1
            If lvYH.Items(int1).SubItems(1).Text.Trim = strGHTmp Then
                bExis = True
            End If
        Next
        If lv Is Nothing And bExis = False And strGHTmp <> "" Then
            ' The "0" written before int2 keeps the value a plain numeric literal; for int2 = 57
            ' the text is 057, which SQL reads as 57.
            ExecSQL("insert into tbsysfindyh (bh,gh,xm,findnam,ghid) values(" & Tag.ToString.Trim & ",N" & AddYh(strGHTmp, 3) & ",N" & AddYh(strYHNAME, 3) & ",N" & AddYh(strRep, 3) & ",0" & int2.ToString.Trim & ")", False, Nothing, True, Nothing)
            ' New rows are numbered from the current count, so with three rows listed the new one
            ' is labelled 4. The columns are number, name and SYSBH, in the same order getEmp
            ' uses.
            lvTmp = lvYH.Items.Add((lvYH.Items.Count + 1).ToString)
            lvTmp.SubItems.Add(strGHTmp)
            lvTmp.SubItems.Add(strYHNAME)
            lvTmp.SubItems.Add(int2.ToString.Trim)
        ElseIf bExis = False And strGHTmp <> "" Then
            ' With no checked items in lv this loop does nothing, so callers check
            ' CheckedItems.Count before calling. With two queries checked, two rows are inserted,
            ' one per query name.
            For int1 = 0 To lv.CheckedItems.Count - 1
                ExecSQL("insert into tbsysfindyh (bh,gh,xm,findnam,ghid) values(" & Tag.ToString.Trim & ",N" & AddYh(strGHTmp, 3) & ",N" & AddYh(strYHNAME, 3) & ",N" & AddYh(lv.CheckedItems(int1).SubItems(1).Text.ToString, 3) & ",0" & int2.ToString.Trim & ")", False, Nothing, True, Nothing)
                ' Only the first pass adds to lvYH, so the user appears once however many items
                ' were checked.
                If int1 = 0 Then
                    lvTmp = lvYH.Items.Add((lvYH.Items.Count + 1).ToString)
                    lvTmp.SubItems.Add(strGHTmp)
                    lvTmp.SubItems.Add(strYHNAME)
                    lvTmp.SubItems.Add(int2.ToString.Trim)
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Fills lvYH with the users stored for form number strBH under code strRep, ordered by
    ''' employee number, appending after any rows already there. The columns match the three that
    ''' addEmp adds, so rows loaded here and rows added later line up and take part in the same
    ''' duplicate check.
    ''' </summary>
    Private Sub getEmp(ByVal strBH As String, ByVal strRep As String, ByVal lvYH As ListView)
        Dim lvTmp As ListViewItem
        ExecSQL("select gh,xm,ghid from tbsysfindyh where (bh=" & strBH & ") and (findnam=N" & AddYh(strRep, 3) & ") order by gh", True, pubRead1, True, Nothing)
        Do While pubRead1.Read
            lvTmp = lvYH.Items.Add((lvYH.Items.Count + 1).ToString.Trim)
            lvTmp.SubItems.Add(readValue(pubRead1.GetValue(0), ""))
            lvTmp.SubItems.Add(readValue(pubRead1.GetValue(1), ""))
            lvTmp.SubItems.Add(readValue(pubRead1.GetValue(2), ""))
        Loop
    End Sub
    Private Function getFindExp() As String
        pubStrTmp1 = pubStrTmp1
        ' Cleared before the dialog opens, so if the ufrmAdvance dialog closes without setting it,
        ' the caller gets an empty string and stops.
        pubStrTmp2 = ""
        Dim ufrmAdv As New ufrmAdvance
        ' The dialog receives this form's Tag; its result comes back only through the shared field
        ' pubStrTmp2, not as the return value of ShowDialog.
        ufrmAdv.Tag = Tag
        ufrmAdv.ShowDialog()
        Return pubStrTmp2
    End Function
    ''' <summary>
    ''' Loads this module's saved queries and sorts them by findtyp into three lists: 常用 to lvData,
    ''' 限制 to lvLimit1, 首頁 to lvShow. These are the same type strings that Button18, Button23 and
    ''' Button30 pass to addFind, and a row with any other type is skipped. Column 1 of each list
    ''' holds the query name, which addEmp later uses as findnam.
    ''' </summary>
    Private Sub readFindExp()
        ExecSQL("select findnam,findsql,findtyp from tbsysfind where modbh=" & Tag.ToString, True, pubRead1, True, Nothing)
        Do While pubRead1.Read
            Dim lvTmp As ListViewItem
            If readValue(pubRead1.GetValue(2), "") = "常用" Then
                lvTmp = lvData.Items.Add((lvData.Items.Count + 1).ToString)
                lvTmp.SubItems.Add(pubRead1.GetValue(0))
                lvTmp.SubItems.Add(pubRead1.GetValue(1))
            ElseIf readValue(pubRead1.GetValue(2), "") = "限制" Then
                lvTmp = lvLimit1.Items.Add((lvLimit1.Items.Count + 1).ToString)
                lvTmp.SubItems.Add(pubRead1.GetValue(0))
                lvTmp.SubItems.Add(pubRead1.GetValue(1))
            ElseIf readValue(pubRead1.GetValue(2), "") = "首頁" Then
                lvTmp = lvShow.Items.Add((lvShow.Items.Count + 1).ToString)
                lvTmp.SubItems.Add(pubRead1.GetValue(0))
                lvTmp.SubItems.Add(pubRead1.GetValue(1))
            End If
        Loop
    End Sub
    ''' <summary>
    ''' Builds a query with the advanced dialog, asks for a name, saves both under strTyp and
    ''' appends them to lv. Returns True only when both steps give non-empty text; cancelling either
    ''' step leaves the database and lv unchanged.
    ''' </summary>
    Private Function addFind(ByVal strTyp As String, ByVal lv As ListView) As Boolean
        Dim bOk As Boolean = False
        Dim strExp, strName As String
        Dim lvTmp As ListViewItem
        strExp = getFindExp()
        If strExp <> "" Then
            strName = InputBox(readValue("请命名此查询(如果不填,设置条件自动无效)：", ShowTyp), readValue("提醒", ShowTyp))
            If strName <> "" Then
                ' Quotes inside the expression are doubled for the stored SQL literal, while the
                ' list row below gets the expression as the dialog returned it.
                ExecSQL("insert into tbsysfind (modbh,findnam,findsql,findtyp) values(" & AddYh(Tag.ToString, 3) & ",N" & AddYh(strName, 3) & ",N" & AddYh(strExp.Replace("'", "''"), 3) & ",N" & AddYh(strTyp, 3) & ")", False, Nothing, False, Nothing)
                lvTmp = lv.Items.Add((lv.Items.Count + 1).ToString)
                lvTmp.SubItems.Add(strName)
                lvTmp.SubItems.Add(strExp)
                bOk = True
            End If
        End If
        Return bOk
    End Function
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        If addFind("常用", lvData) Then
            MsgBox(readValue("查询已经新建成功！", ShowTyp))
        End If
    End Sub
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        If addFind("限制", lvLimit1) Then
            MsgBox(readValue("查询已经新建成功！", ShowTyp))
        End If
    End Sub
    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        If addFind("首頁", lvShow) Then
            MsgBox(readValue("查询已经新建成功！", ShowTyp))
        End If
    End Sub
    ''' <summary>
    ''' Fills the whole form when it is first shown: saved queries, the five user lists, the five
    ''' stage settings tabs, and the two message grids, with showCursor called first and closeAll
    ''' last.
    ''' </summary>
    Private Sub ufrmSX_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        showCursor(Me)
        readFindExp()
        ' Codes A, B, C, D and U are the same ones the number boxes pass to addEmp, so each list
        ' reloads exactly the users that were added to it earlier.
        getEmp(Tag.ToString.Trim, "A", ListView1)
        getEmp(Tag.ToString.Trim, "B", ListView2)
        getEmp(Tag.ToString.Trim, "C", ListView3)
        getEmp(Tag.ToString.Trim, "D", ListView4)
        getEmp(Tag.ToString.Trim, "U", lvUser5)
        ' A flag stored as 1 shows checked; any other value leaves the box unchecked.
        chkModBH.Checked = pubTempHash1("MODBH").ToString = "1"
        CheckBox1.Checked = pubTempHash1("AUTOBH").ToString = "1"
        ' Each HJn_ key group fills one stage tab, and that stage's update button writes the same
        ' controls back to the same columns. A control moved here must also move in that button.
        TextBox1.Text = pubTempHash1("HJ1_HJNAM").ToString
        TextBox2.Text = pubTempHash1("HJ1_CZNAM").ToString
        TextBox4.Text = pubTempHash1("HJ1_KSZT").ToString
        TextBox5.Text = pubTempHash1("HJ1_JSZT").ToString
        TextBox6.Text = pubTempHash1("HJ1_COND").ToString
        TextBox8.Text = pubTempHash1("HJ1_PIC").ToString
        TextBox10.Text = pubTempHash1("HJ1_INSNAMFIED").ToString
        TextBox11.Text = pubTempHash1("HJ1_INSDATFIED").ToString
        TextBox12.Text = pubTempHash1("HJ1_INSSTAFIED").ToString
        TextBox13.Text = pubTempHash1("HJ1_PROC").ToString
        TextBox3.Text = pubTempHash1("HJ1_CZNAM_F").ToString
        TextBox7.Text = pubTempHash1("HJ1_COND_F").ToString
        txtCLYJ1.Text = pubTempHash1("HJ1_PIC_F").ToString
        TextBox9.Text = pubTempHash1("HJ1_PROC_F").ToString
        txtLimit1.Text = pubTempHash1("HJ1_DELLIMIT").ToString
        TextBox14.Text = pubTempHash1("HJ1_XGLIMIT").ToString
        txtGH1.Text = pubTempHash1("HJ1_INSGHFIED").ToString
        txtFD1.Text = pubTempHash1("HJ1_FDZT").ToString
        ' The sign flag is compared with True instead of being read as text, the counterpart of
        ' the bare 1 or 0 that the update button writes.
        chkSign1.Checked = pubTempHash1("HJ1_QM") = True
        TextBox32.Text = pubTempHash1("HJ2_HJNAM").ToString
        TextBox31.Text = pubTempHash1("HJ2_CZNAM").ToString
        TextBox30.Text = pubTempHash1("HJ2_KSZT").ToString
        TextBox29.Text = pubTempHash1("HJ2_JSZT").ToString
        TextBox28.Text = pubTempHash1("HJ2_COND").ToString
        TextBox27.Text = pubTempHash1("HJ2_PIC").ToString
        TextBox26.Text = pubTempHash1("HJ2_INSNAMFIED").ToString
        TextBox25.Text = pubTempHash1("HJ2_INSDATFIED").ToString
        TextBox24.Text = pubTempHash1("HJ2_INSSTAFIED").ToString
        TextBox23.Text = pubTempHash1("HJ2_PROC").ToString
        TextBox22.Text = pubTempHash1("HJ2_CZNAM_F").ToString
        TextBox21.Text = pubTempHash1("HJ2_COND_F").ToString
        TextBox18.Text = pubTempHash1("HJ2_PIC_F").ToString
        TextBox20.Text = pubTempHash1("HJ2_PROC_F").ToString
        txtLimit2.Text = pubTempHash1("HJ2_DELLIMIT").ToString
        TextBox19.Text = pubTempHash1("HJ2_XGLIMIT").ToString
        txtGH2.Text = pubTempHash1("HJ2_INSGHFIED").ToString
        txtFD2.Text = pubTempHash1("HJ2_FDZT").ToString
        chkSign2.Checked = pubTempHash1("HJ2_QM") = True
        TextBox48.Text = pubTempHash1("HJ3_HJNAM").ToString
        TextBox47.Text = pubTempHash1("HJ3_CZNAM").ToString
        TextBox46.Text = pubTempHash1("HJ3_KSZT").ToString
        TextBox45.Text = pubTempHash1("HJ3_JSZT").ToString
        TextBox44.Text = pubTempHash1("HJ3_COND").ToString
        TextBox43.Text = pubTempHash1("HJ3_PIC").ToString
        TextBox42.Text = pubTempHash1("HJ3_INSNAMFIED").ToString
        TextBox41.Text = pubTempHash1("HJ3_INSDATFIED").ToString
        TextBox40.Text = pubTempHash1("HJ3_INSSTAFIED").ToString
        TextBox39.Text = pubTempHash1("HJ3_PROC").ToString
        TextBox38.Text = pubTempHash1("HJ3_CZNAM_F").ToString
        TextBox37.Text = pubTempHash1("HJ3_COND_F").ToString
        TextBox34.Text = pubTempHash1("HJ3_PIC_F").ToString
        TextBox36.Text = pubTempHash1("HJ3_PROC_F").ToString
        txtLimit3.Text = pubTempHash1("HJ3_DELLIMIT").ToString
        TextBox35.Text = pubTempHash1("HJ3_XGLIMIT").ToString
        txtGH3.Text = pubTempHash1("HJ3_INSGHFIED").ToString
        txtFD3.Text = pubTempHash1("HJ3_FDZT").ToString
        chkSign3.Checked = pubTempHash1("HJ3_QM") = True
        TextBox64.Text = pubTempHash1("HJ4_HJNAM").ToString
        TextBox63.Text = pubTempHash1("HJ4_CZNAM").ToString
        TextBox62.Text = pubTempHash1("HJ4_KSZT").ToString
        TextBox61.Text = pubTempHash1("HJ4_JSZT").ToString
        TextBox60.Text = pubTempHash1("HJ4_COND").ToString
        TextBox59.Text = pubTempHash1("HJ4_PIC").ToString
        TextBox58.Text = pubTempHash1("HJ4_INSNAMFIED").ToString
        TextBox57.Text = pubTempHash1("HJ4_INSDATFIED").ToString
        TextBox56.Text = pubTempHash1("HJ4_INSSTAFIED").ToString
        TextBox55.Text = pubTempHash1("HJ4_PROC").ToString
        TextBox54.Text = pubTempHash1("HJ4_CZNAM_F").ToString
        TextBox53.Text = pubTempHash1("HJ4_COND_F").ToString
        TextBox52.Text = pubTempHash1("HJ4_PIC_F").ToString
        TextBox50.Text = pubTempHash1("HJ4_PROC_F").ToString
        txtLimit4.Text = pubTempHash1("HJ4_DELLIMIT").ToString
        TextBox51.Text = pubTempHash1("HJ4_XGLIMIT").ToString
        txtGH4.Text = pubTempHash1("HJ4_INSGHFIED").ToString
        txtDays.Text = pubTempHash1("SHOWDAYNUM").ToString
        txtFD4.Text = pubTempHash1("HJ4_FDZT").ToString
        chkSign4.Checked = pubTempHash1("HJ4_QM") = True
        txtHJMC.Text = pubTempHash1("HJ5_HJNAM").ToString
        txtCZMC.Text = pubTempHash1("HJ5_CZNAM").ToString
        txtMRZT.Text = pubTempHash1("HJ5_KSZT").ToString
        txtKDZT.Text = pubTempHash1("HJ5_JSZT").ToString
        txtCOND.Text = pubTempHash1("HJ5_COND").ToString
        txtJLZD.Text = pubTempHash1("HJ5_PIC").ToString
        txtXMZD.Text = pubTempHash1("HJ5_INSNAMFIED").ToString
        txtRQZD.Text = pubTempHash1("HJ5_INSDATFIED").ToString
        txtZTZD.Text = pubTempHash1("HJ5_INSSTAFIED").ToString
        txtPROC.Text = pubTempHash1("HJ5_PROC").ToString
        txtCZMCF.Text = pubTempHash1("HJ5_CZNAM_F").ToString
        txtCONDF.Text = pubTempHash1("HJ5_COND_F").ToString
        txtCLYJ5.Text = pubTempHash1("HJ5_PIC_F").ToString
        txtPROCF.Text = pubTempHash1("HJ5_PROC_F").ToString
        txtDEL.Text = pubTempHash1("HJ5_DELLIMIT").ToString
        txtMOD.Text = pubTempHash1("HJ5_XGLIMIT").ToString
        txtEMPNO.Text = pubTempHash1("HJ5_INSGHFIED").ToString
        txtFDZT.Text = pubTempHash1("HJ5_FDZT").ToString
        chkSIGN5.Checked = pubTempHash1("HJ5_QM") = True
        ' PRINTROWS is used directly as a list index, so it must fall within cmbCheck's item
        ' range.
        cmbCheck.SelectedIndex = pubTempHash1("PRINTROWS")
        ' Every command of both adapters is pointed at the shared pubConn before any grid is
        ' bound.
        adtMain.SelectCommand.Connection = pubConn
        adtMain.UpdateCommand.Connection = pubConn
        adtEMP.DeleteCommand.Connection = pubConn
        adtEMP.InsertCommand.Connection = pubConn
        adtEMP.SelectCommand.Connection = pubConn
        adtEMP.UpdateCommand.Connection = pubConn
        initGridColumns(Tag, "TBSYSSMS", dgvSMS, pubEmpNo, False, "TBSYSSMS", True, True, True)
        initGridColumns(Tag, "TBSYSSMSD", dgvEMP, pubEmpNo, False, "isnull(isshow,0)=1", True, True, True)
        Dim da As OleDbDataAdapter
        Dim strSql As String
        ' isnull turns missing flags into 0, so the check box columns set up below never receive
        ' null from this query.
        strSql = "select TITLE,isnull(FLAG,0) FLAG,isnull(XTFLAG,0) XTFLAG,isnull(SJFLAG,0) SJFLAG,MODH,SYSBH,isnull(ISGB,0) ISGB,QTXT,HTXT from tbsyssms "
        strSql = strSql & "where MODH=N" & AddYh(readValue(Tag, ""), 3)
        da = New OleDbDataAdapter(strSql, pubConn)
        da.Fill(dsTmp, "TBSYSSMS")
        dgvSMS.DataSource = dsTmp
        dgvSMS.DataMember = "TBSYSSMS"
        strSql = "select EMPNAM,EMPID,BH,ITEMID,EMPNO,isnull(ALLOW,0) ALLOW,DEPTID,DEPT,SJH from tbsyssmsd "
        ' The condition 1=2 matches no row, so this fill brings only the columns of tbsyssmsd and
        ' dgvEMP starts empty. The adapter from the first fill is reused by changing its command
        ' text.
        strSql = strSql & "where 1=2"
        da.SelectCommand.CommandText = strSql
        da.Fill(dsTmp, "TBSYSSMSD")
        dgvEMP.DataSource = dsTmp
        dgvEMP.DataMember = "TBSYSSMSD"
        ' The casts require these columns to be check box columns. The indeterminate value is set
        ' to False, so a cell maps only to checked or unchecked.
        DirectCast(dgvSMS.Columns("ISGB"), DataGridViewCheckBoxColumn).TrueValue = True
        DirectCast(dgvSMS.Columns("ISGB"), DataGridViewCheckBoxColumn).FalseValue = False
        DirectCast(dgvSMS.Columns("ISGB"), DataGridViewCheckBoxColumn).IndeterminateValue = False
        DirectCast(dgvSMS.Columns("FLAG"), DataGridViewCheckBoxColumn).TrueValue = True
        DirectCast(dgvSMS.Columns("FLAG"), DataGridViewCheckBoxColumn).FalseValue = False
        DirectCast(dgvSMS.Columns("FLAG"), DataGridViewCheckBoxColumn).IndeterminateValue = False
        DirectCast(dgvSMS.Columns("XTFLAG"), DataGridViewCheckBoxColumn).TrueValue = True
        DirectCast(dgvSMS.Columns("XTFLAG"), DataGridViewCheckBoxColumn).FalseValue = False
        DirectCast(dgvSMS.Columns("XTFLAG"), DataGridViewCheckBoxColumn).IndeterminateValue = False
        DirectCast(dgvSMS.Columns("SJFLAG"), DataGridViewCheckBoxColumn).TrueValue = True
        DirectCast(dgvSMS.Columns("SJFLAG"), DataGridViewCheckBoxColumn).FalseValue = False
        DirectCast(dgvSMS.Columns("SJFLAG"), DataGridViewCheckBoxColumn).IndeterminateValue = False
        DirectCast(dgvEMP.Columns("ALLOW"), DataGridViewCheckBoxColumn).TrueValue = True
        DirectCast(dgvEMP.Columns("ALLOW"), DataGridViewCheckBoxColumn).FalseValue = False
        DirectCast(dgvEMP.Columns("ALLOW"), DataGridViewCheckBoxColumn).IndeterminateValue = False
        closeAll(Me)
    End Sub
    ''' <summary>
    ''' Shows or hides the text box for editing the selected query and switches the caption between
    ''' the 修改文本 and 隐藏文本 labels by testing which one it shows now. Button15 is enabled only while a
    ''' query is selected and the box is visible; Button20 and Button27 do the same for the other
    ''' two lists.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        txtCon.Visible = Not txtCon.Visible
        Button19.Text = returnStr(Button19.Text.Trim = readValue("修改文本", ShowTyp), readValue("隐藏文本", ShowTyp), readValue("修改文本", ShowTyp))
        Button15.Enabled = lvData.SelectedItems.Count > 0 And txtCon.Visible
    End Sub
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        TextBox65.Visible = Not TextBox65.Visible
        Button20.Text = returnStr(Button20.Text.Trim = readValue("修改文本", ShowTyp), readValue("隐藏文本", ShowTyp), readValue("修改文本", ShowTyp))
        Button26.Enabled = lvLimit1.SelectedItems.Count > 0 And TextBox65.Visible
    End Sub
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        TextBox66.Visible = Not TextBox66.Visible
        Button27.Text = returnStr(Button27.Text.Trim = readValue("修改文本", ShowTyp), readValue("隐藏文本", ShowTyp), readValue("修改文本", ShowTyp))
        Button34.Enabled = lvShow.SelectedItems.Count > 0 And TextBox66.Visible
    End Sub
    ''' <summary>
    ''' Enter (character 13) assigns the typed employee to every checked query in lvData. Without a
    ''' checked query there would be nothing to insert, so the user is told to tick one first.
    ''' </summary>
    Private Sub TextBox69_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox69.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            If lvData.CheckedItems.Count = 0 Then
                MsgBox(readValue("请先勾选上面需要分配用户的查询名称", ShowTyp))
                Exit Sub
            End If
            ' An empty strRep is passed because, with lvData given, each row's findnam comes from
            ' the checked query names instead.
            addEmp(TextBox69.Text, lvData, "", lvCXUser)
        End If
    End Sub
End Class
