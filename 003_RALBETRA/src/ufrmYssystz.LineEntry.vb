' Edits the detail lines of a budget claim or adjustment: an entry panel over the grid collects a
' budget subject, a budget object and an amount, and btnIns_Click checks them and calls insData to
' append a row to table D1. dgvMain_CellValueChanged then re-sums DFE and JFE, and
' txtXX_TextChanged writes the total in words. The panel's TextChanged handlers form a chain: a
' new subject code clears the subject, the cleared subject id clears the object code, and that
' clears the object's budget figures, so every picker must set a code before the fields that
' depend on it. myhashTab("BH") = "250021" marks a claim and picks the amount column, the total in
' words and the summary list. A second group of pickers fills the detail filter's subject and
' object boxes.
Imports SqlOleDb

Partial Public Class ufrmYssystz
    Inherits ufrmMore

#Region "表格行录入"
    ' Adds the line entered in pnlIns to the detail table tabNam, numbered after the last line: the
    ' subject, the object (E4 'T' a department, 'F' a person), the amount (DFE on a claim, JFE on
    ' an adjustment), the summary, settlement method, settlement number and note, the period,
    ' its name and rate, and the line's department, person, company, warehouse and material.
    Friend Sub insData(ByVal tabNam As String)
        Dim dt As DataTable = edtForm.Mainds.Tables(tabNam)
        Dim row As DataRow = dt.NewRow()
        row("BH") = Val(lbSysbh.Text)
        row("XC") = Val(readValue(dt.Compute("max(XC)", ""), "")) + 1
        row("KMID") = Val(txt1KMID.Text)
        row("KMBH") = txt1KMBH.Text.Trim
        row("KMMC") = txt1KMMC.Text.Trim
        row("KMQC") = txt1KMQC.Text.Trim
        row("KMJB") = Val(txt1KMJB.Text)
        row("KHID") = Val(txt1KHID.Text)
        row("KHBH") = txt1KHBH.Text.Trim
        row("KHJC") = txt1KHMC.Text.Trim
        row("E4") = readValue(txt1KHBH.Tag, "")
        ' IIf evaluates both branches, so CDec runs on the amount text in both the claim and the
        ' adjustment case, and an unparsable text throws into btnIns_Click's Catch. With an amount
        ' of 300 on form 250021 the line gets DFE 300 and JFE 0; on any other form it gets DFE 0
        ' and JFE 300.
        row("DFE") = IIf(myhashTab("BH") = "250021", CDec(txt1DF.Text), 0)
        row("JFE") = IIf(myhashTab("BH") = "250021", 0, CDec(txt1DF.Text))
        row("ZY") = cmb1ZY.Text.Trim
        row("JSFS") = cmb1JSFS.Text.Trim
        row("JSH") = txt1JSH.Text.Trim
        row("SM") = txt1MEMO.Text.Trim
        row("BB") = cmbBB.Text.Trim
        row("BBMC") = cmb1BBMC.Text.Trim
        row("HL") = Val(cmb1HL.Text)
        row("BMID") = Val(txt1BMID.Text)
        row("BMBH") = txt1BMBH.Text.Trim
        row("BMMC") = txt1BMMC.Text.Trim
        row("EMPID") = Val(txt1EMPID.Text)
        row("EMPNO") = txt1EMPNO.Text.Trim
        row("EMPNAM") = txt1EMPNAM.Text.Trim
        row("GSID") = Val(txt1GSID.Text)
        row("GSBH") = txt1GSBH.Text.Trim
        row("GSJC") = txt1GSMC.Text.Trim
        row("CKID") = Val(txt1CKID.Text)
        row("CKBH") = txt1CKBH.Text.Trim
        row("CKJC") = txt1CKMC.Text.Trim
        row("LPID") = Val(txt1WLID.Text)
        row("LPBH") = txt1WLNO.Text.Trim
        row("LPJC") = txt1WLNAM.Text.Trim
        dt.Rows.Add(row)
    End Sub

    ''' <summary>
    ''' A double click on the grid also opens the entry panel.
    ''' </summary>
    Private Sub btnClsone_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClsone.Click, dgvMain.DoubleClick
        pnlIns.Visible = True
        pnlIns.BringToFront()
    End Sub

    Private Sub btnCancellr_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancellr.Click
        pnlIns.Visible = False
    End Sub

    ' The panel opens empty, ready for the subject.
    Private Sub pnlIns_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles pnlIns.VisibleChanged
        ' This runs only when the panel becomes visible, not when it is hidden.
        If pnlIns.Visible Then btn1Clear_Click(btn1Clear, e)
    End Sub

    ' Empties the entry: amounts and ids to 0, the rest blank.
    Private Sub btn1Clear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn1Clear.Click
        For Each ctl As Control In pnlIns.Controls
            ' A box is set to "0" if its name ends in ID or appears in the list of amount boxes;
            ' every other text box is blanked. Blanking the code boxes also sets off their
            ' TextChanged cascades.
            If TypeOf ctl Is TextBox Then ctl.Text = IIf(ctl.Name.EndsWith("ID") Or Array.IndexOf(New String() {"txt1YSJE", "txt1SYYS", "txt1YGZE", "txt1DF", "txt1JF", "txt1DJ", "txt1SL", "txtBBJE", "txt1HL", "txt1KMJB"}, ctl.Name) >= 0, "0", "")
        Next
        cmb1ZY.SelectedIndex = -1
        cmb1ZY.Text = ""
        txt1KMBH.Focus()
    End Sub

    ' The subject picker: the budget subjects without sub-subjects. The code is set first, as its
    ' change clears the rest of the subject.
    Private Sub txt1KMBH_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txt1KMBH.DoubleClick, btnXyskm.Click, txt1KMMC.DoubleClick
        ufrmYssyspz.pickSubject(txt1KMBH, txt1KMMC, txt1KMID, txt1KMQC, txt1KMJB, Me.Tag)
    End Sub

    Private Sub txt1KMBH_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txt1KMBH.KeyDown
        If e.KeyCode = Keys.Enter Then txt1KMBH_DoubleClick(sender, e)
    End Sub

    Private Sub txt1KHBH_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txt1KHBH.KeyDown
        If e.KeyCode = Keys.Enter Then txt1KHBH_DoubleClick(sender, e)
    End Sub

    ' Enter in a code box opens its picker (KeyDown); its character is not typed into the box.
    Private Sub codeBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txt1KMBH.KeyPress, txt1KHBH.KeyPress, txt1KMBH1.KeyPress, txtEMPNO.KeyPress
        ' Stopping the character here keeps Enter from beeping or being typed; the KeyDown
        ' handlers have already opened the picker.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub txt1KMBH_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt1KMBH.TextChanged
        txt1KMMC.Text = ""
        txt1KMQC.Text = ""
        txt1KMJB.Text = "0"
        ' Changing the id to "0" raises txt1KMID_TextChanged, which clears the object as well.
        txt1KMID.Text = "0"
    End Sub

    ' The object's budget figures belong to the subject: another subject needs the object again.
    Private Sub txt1KMID_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt1KMID.TextChanged
        txt1KHBH.Text = ""
    End Sub

    Private Sub txt1KHBH_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt1KHBH.TextChanged
        txt1KHMC.Text = ""
        txt1KHID.Text = "0"
        ' An empty Tag makes the line's E4 empty until an object is picked again.
        txt1KHBH.Tag = ""
        txt1JBR.Text = ""
        txt1SYYZ.Text = ""
        txt1YSQJ.Text = ""
        txt1YSQJ1.Text = ""
        txt1YSJE.Text = "0"
        txt1YGZE.Text = "0"
        txt1SYYS.Text = "0"
    End Sub

    ' The line's department, person, company, warehouse and material (boxes hidden in the panel):
    ' a double click, or Enter in a code box, picks; a changed code clears its id and name.
    Private Sub txt1BMBH_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txt1BMBH.DoubleClick, txt1BMMC.DoubleClick
        ufrmYssyspz.pickDept(txt1BMBH, txt1BMMC, txt1BMID)
    End Sub

    Private Sub txt1EMPNO_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txt1EMPNO.DoubleClick
        ' Only employees whose 部門 is not 'away' and whose zzzt is 在职 are offered.
        ufrmYssyspz.pickRow("employees", "員工編號 编号,員工姓名 名称,部門 部门,職務 职务,SYSBH", "(部門<>N'away') and (zzzt=N'在职')", txt1EMPNO, txt1EMPNAM, txt1EMPID, Me.Tag)
    End Sub

    Private Sub txt1GSBH_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txt1GSBH.DoubleClick
        ' For code-table entries the id column is the constant 0.
        ufrmYssyspz.pickRow("tbsystyp", "BH 编号,VAL 名称,0 SYSBH", "(KIND=N'公司名称')", txt1GSBH, txt1GSMC, txt1GSID, Me.Tag)
    End Sub

    Private Sub txt1CKBH_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txt1CKBH.DoubleClick, txt1CKMC.DoubleClick
        ufrmYssyspz.pickRow("tbsystyp", "BH 编号,VAL 名称,0 SYSBH", "(KIND=N'仓库')", txt1CKBH, txt1CKMC, txt1CKID, Me.Tag)
    End Sub

    Private Sub txt1WLNO_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txt1WLNO.DoubleClick
        ufrmYssyspz.pickRow("products", "料品編號 编号,料品名稱 名称,產品類型 产品类型,sysbh SYSBH", "", txt1WLNO, txt1WLNAM, txt1WLID, Me.Tag)
    End Sub

    Private Sub txt1GSBH_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txt1GSBH.KeyDown
        If e.KeyCode = Keys.Enter Then txt1GSBH_DoubleClick(sender, e)
    End Sub

    Private Sub txt1WLNO_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txt1WLNO.KeyDown
        If e.KeyCode = Keys.Enter Then txt1WLNO_DoubleClick(sender, e)
    End Sub

    Private Sub txt1EMPNO_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt1EMPNO.TextChanged
        txt1EMPNAM.Text = ""
        txt1EMPID.Text = "0"
    End Sub

    Private Sub txt1GSBH_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt1GSBH.TextChanged
        txt1GSMC.Text = ""
        txt1GSID.Text = "0"
    End Sub

    ' Amounts take digits, one decimal point and one minus sign: ufrmBill's filter.
    Private Sub txtAmount_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txt1DF.KeyPress, txtFHE.KeyPress
        ufrmBill.txt_KeyPress(sender, e)
    End Sub

    ' The three period lists were filled row by row from 预算账期: one index, one period.
    Private Sub cmbBB_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbBB.SelectedIndexChanged, cmb1BBMC.SelectedIndexChanged, cmb1HL.SelectedIndexChanged
        ' Selecting an index in one list selects the same index in the other two. Each assignment
        ' raises this handler again, but it stops once all three indexes are equal. An index of -1
        ' clears all three lists, and an index past a list's end leaves that list as it is.
        Dim i As Integer = CType(sender, ComboBox).SelectedIndex
        For Each cmb As ComboBox In New ComboBox() {cmbBB, cmb1BBMC, cmb1HL}
            If cmb.SelectedIndex <> i And i < cmb.Items.Count Then cmb.SelectedIndex = i
        Next
    End Sub

    ' Removes the current line; the save deletes it.
    Private Sub btnDelrow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelrow.Click
        If dgvMain.CurrentRow Is Nothing Then
            MsgBox(readValue("请点击要删除的表格行(删除以后需要[存储]按钮才生效)", ShowTyp)) : Exit Sub
        End If
        ' A line added since the last load is removed at once; a loaded line stays in the table
        ' marked Deleted until the save.
        CType(dgvMain.CurrentRow.DataBoundItem, DataRowView).Delete()
        ' The totals are recomputed, and Compute leaves out the deleted row.
        dgvMain_CellValueChanged(dgvMain, Nothing)
    End Sub

    ' The totals of the lines: DFE (claims) and JFE (adjustments); also when a claim is opened.
    Private Sub dgvMain_CellValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgvMain.CellValueChanged, dgvView.DoubleClick
        ' D1 exists only once a claim has been loaded, so totals are skipped before that.
        If Not DsMain.Tables.Contains("D1") Then Exit Sub
        txtXX.Text = readValue(DsMain.Tables("D1").Compute("sum(DFE)", ""), "0")
        txtJFE.Text = readValue(DsMain.Tables("D1").Compute("sum(JFE)", ""), "0")
        ' A sum over no lines comes back empty, and the box shows 0 instead.
        txtXX.Text = IIf(txtXX.Text = "", "0", txtXX.Text)
        txtJFE.Text = IIf(txtJFE.Text = "", "0", txtJFE.Text)
    End Sub

    ' The total in words (大写), printed with the claim.
    Private Sub txtXX_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtXX.TextChanged, txtJFE.TextChanged
        ' A claim writes the DFE total in words and an adjustment the JFE total; a non-numeric
        ' total reads as 0 through Val.
        txtDX.Text = ufrmYssyspz.AmountInWords(Val(IIf(myhashTab("BH") = "250021", txtXX.Text, txtJFE.Text)))
    End Sub

    ' The approved steps show their stamps.
    Private Sub txtSHZT_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSHZT.TextChanged, txtFHZT.TextChanged
        ' A stamp shows only when the status is non-empty and equal to the status configured for
        ' that step (HJ1_JSZT or HJ2_JSZT).
        picSHT.Visible = txtSHZT.Text <> "" And txtSHZT.Text = readValue(myhashTab("HJ1_JSZT"), "")
        picFHT.Visible = txtFHZT.Text <> "" And txtFHZT.Text = readValue(myhashTab("HJ2_JSZT"), "")
    End Sub

    ' The summary phrases (报销摘要 or 调整摘要) in the code-table editor; the lists are read again,
    ' the voucher word kept.
    Private Sub btnZY_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnZY.Click
        Dim frm As New ufrmType
        frm.SQLF = readValue(IIf(myhashTab("BH") = "250021", "报销摘要", "调整摘要"), ShowTyp)
        frm.Tag = "100100"
        frm.ShowDialog()
        ' oRefresh reloads the lists, so the voucher word's index is saved first and restored
        ' afterwards.
        Dim pzz As Integer = cmbPZZ.SelectedIndex
        oRefresh()
        cmbPZZ.SelectedIndex = pzz
    End Sub

    ' The handler's outstanding loans (核销借款), read again.
    Private Sub btnJS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnJS.Click
        If txtEMPNAM.Text.Trim = "" Then
            MsgBox(readValue("请先选择报销人！", ShowTyp), MsgBoxStyle.OkOnly, readValue("提醒", ShowTyp)) : Exit Sub
        End If
        Dim cmd As New OleDbCommand("select sum(isnull(DAT11234,0)) from vTBYSMONEYYE where EMPID=?", pubConn)
        ' The employee id is read from txtEXP01, not from the name box checked above; Val turns an
        ' empty id into 0.
        cmd.Parameters.Add("EMPID", OleDbType.BigInt).Value = CLng(Val(txtEXP01.Text))
        txtJSBH.Text = readValue(cmd.ExecuteScalar(), "")
        ' A sum over no rows comes back empty and is shown as 0.
        txtJSBH.Text = IIf(txtJSBH.Text = "", "0", txtJSBH.Text)
    End Sub
    ' Inserts the entered line (no budget checks: they belong to claims), after the required
    ' fields and the duplicate check of the claim's insert.
    Private Sub btnIns_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnIns.Click
        ' Or evaluates every test. Any missing object, subject, summary, period, or a zero amount,
        ' stops the insert.
        If txt1KHMC.Text = "" Or Val(txt1KHID.Text) = 0 Or Val(txt1KMID.Text) = 0 Or cmb1ZY.Text.Trim = "" Or Val(txt1DF.Text) = 0 Or txt1YSQJ.Text = "" Then
            MsgBox(readValue("调整对象、预算科目、摘要说明、调整金额等项目必填！", ShowTyp), , readValue("提示", ShowTyp)) : Exit Sub
        End If
        For Each row As DataRow In edtForm.Mainds.Tables("D1").Rows
            ' A line counts as a duplicate when it has the same subject id, the same object id and
            ' the same department/person flag E4 as the entry.
            If row.RowState <> DataRowState.Deleted AndAlso row("KMID") = Val(txt1KMID.Text) And row("KHID") = Val(txt1KHID.Text) And readValue(row("E4"), "") = readValue(txt1KHBH.Tag, "") Then
                MsgBox(readValue("同一个预算对象的预算科目在同一张单据中不允许重复！", ShowTyp), , readValue("提示", ShowTyp)) : Exit Sub
            End If
        Next
        Try
            insData("D1")
            ' On success the totals and the total in words are refreshed; a failure in insData
            ' only shows its message.
            dgvMain_CellValueChanged(dgvMain, e)
        Catch ex As Exception
            MsgBox(readValue(ex.Message, ShowTyp))
        End Try
        ' Clearing the code clears the subject and, through the chain, the object, ready for the
        ' next line. The summary and the amount stay as they were.
        txt1KMBH.Text = ""
        txt1KMBH.Focus()
    End Sub

    Private Sub txt1KHBH_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt1KHBH.DoubleClick, btnXdx.Click, txt1KHMC.DoubleClick
        ' The parameter ysbxdgl is read from tbcwparam; only "1" turns on the department
        ' restriction below.
        Dim ysbxdgl As String = sysUtils.readValue(sysUtils.getFieldValue("tbcwparam", "valstr", " where namstr='ysbxdgl'"), "").Trim
        Dim trfm As New ufrmShowtip
        trfm.thisCheck = False
        trfm.thisImport = True
        trfm.thisCondition = True
        trfm.thisFilter = ""

        ' Without a subject the picker lists departments and persons from vTbysdeptandemp with
        ' blank or zero budget columns. With a subject it lists approved budget items from
        ' tbyssysxm with their figures. thisSql takes the column list, the filter and the order,
        ' and the assigned value is the table or view.
        If txt1KMMC.Text = "" Then
            If Not sysUtils.pubEmpTrant = "1" And ysbxdgl = "1" Then
                ' In the restricted case a row is offered only if its department name or object
                ' name equals the user's department name. Quotes in that name are doubled so it
                ' stays one SQL literal.
                trfm.thisSql("empbh 编号,empmc 预算对象,(case when isnull(xz,'')='部门预算' then 'T' else 'F' end) 部门对象,'' 预算期间,BMMC 所属部门,'' 报销验证,'' 使用原则,0 预算金额,0 已过账金额,0 剩余预算,empid SYSBH ", _
                                 "(BMMC=N'" + Replace(sysUtils.pubDepNam, "'", "''") + "' OR EMPMC='" + Replace(sysUtils.pubDepNam, "'", "''") + "') and ((case when isnull(BMID,0)=0 then EMPID else BMID end) in (select (case when isnull(ISQMTH,0)=1 then isnull(DAT07N,0) else isnull(TYPID,0) end) bmid from tbyssysxm where isnull(SHJG,0)=1 ))", _
                                 " order by bmid,bmbh,empbh") = "vTbysdeptandemp"
            Else
                trfm.thisSql("empbh 编号,empmc 预算对象,(case when isnull(xz,'')='部门预算' then 'T' else 'F' end) 部门对象,'' 预算期间,BMMC 所属部门,'' 报销验证,'' 使用原则,0 预算金额,0 已过账金额,0 剩余预算,empid SYSBH ", _
                   " ((case when isnull(BMID,0)=0 then EMPID else BMID end) in (select (case when isnull(ISQMTH,0)=1 then isnull(DAT07N,0) else isnull(TYPID,0) end) bmid from tbyssysxm where isnull(SHJG,0)=1 ))", _
                   " order by bmid,bmbh,empbh") = "vTbysdeptandemp"
            End If
        Else
            If Not sysUtils.pubEmpTrant = "1" And ysbxdgl = "1" Then '不重排
                ' The remaining budget is DAT02 + DAT11 − DAT12; for example, 1000 + 200 − 300
                ' gives 900. When no object name is filled in yet, the typed code is matched
                ' against KMBH or KMMC.
                trfm.thisSql("KMBH 编号,KMMC 预算对象,(case when isnull(ISQMTH,0)=1 then 'T' else 'F' end) 部门对象,cast(isnull(dwrate,0) as varchar) 预算期间,TYPNAM 所属部门,EASYCODE 报销验证,QTHSXM 使用原则,cast((isnull(DAT02,0)+isnull(DAT11,0)) as float) 预算金额,cast(isnull(DAT12,0) as float) 已过账金额,cast((isnull(DAT02,0)+isnull(DAT11,0)-isnull(DAT12,0)) as float) 剩余预算,isnull(DAT07N,0) SYSBH", _
                IIf(txt1KHMC.Text = "", "((KMBH like " & sysUtils.FormatLike(txt1KHBH.Text.Trim, 3) & ") or (KMMC like " & sysUtils.FormatLike(txt1KHBH.Text.Trim, 3) & "))", "(1=1)") _
                & " and (SYSBH IN (select isnull(SYSBH,0) from tbyssysxm where isnull(SHJG,0)=1 and (isnull(EXP3,0)=0" & Val(txt1KMID.Text.Trim) & ") )) AND (KMMC=N'" & Replace(sysUtils.pubDepNam, "'", "''") & "' OR TYPNAM=N'" & Replace(sysUtils.pubDepNam, "'", "''") & "')", _
                "order by KMBH") = _
                "tbyssysxm"
            Else '重排
                trfm.thisSql("KMBH 编号,KMMC 预算对象,(case when isnull(ISQMTH,0)=1 then 'T' else 'F' end) 部门对象,cast(isnull(dwrate,0) as varchar) 预算期间,TYPNAM 所属部门,EASYCODE 报销验证,QTHSXM 使用原则,cast((isnull(DAT02,0)+isnull(DAT11,0)) as float) 预算金额,cast(isnull(DAT12,0) as float) 已过账金额,cast((isnull(DAT02,0)+isnull(DAT11,0)-isnull(DAT12,0)) as float) 剩余预算,isnull(DAT07N,0) SYSBH", _
                IIf(txt1KHMC.Text = "", "((KMBH like " & sysUtils.FormatLike(txt1KHBH.Text.Trim, 3) & ") or (KMMC like " & sysUtils.FormatLike(txt1KHBH.Text.Trim, 3) & "))", "(1=1)") _
                & " and (SYSBH IN (select isnull(SYSBH,0) from tbyssysxm where isnull(SHJG,0)=1 and (isnull(EXP3,0)=0" & Val(txt1KMID.Text.Trim) & ") ))", _
                "order by KMBH") = _
                "tbyssysxm"
            End If
        End If
        trfm.Tag = Me.Tag
        ' The picker returns its chosen rows in pubTempHash2, so clearing it first keeps rows from
        ' an earlier pick out of this one.
        sysUtils.pubTempHash2.Clear() '必须先清除"pubTempHash2"
        trfm.ShowDialog()
        ' The object is emptied before reading the result, so a cancelled picker leaves no object.
        ' This raises txt1KHBH_TextChanged, which clears the budget figures and the Tag too.
        txt1KHBH.Text = ""
        txt1KHMC.Text = ""
        txt1KHID.Text = 0
        ' The collection is indexed from 1. With several rows chosen each one overwrites the last,
        ' so the last row is kept.
        For i As Integer = 1 To sysUtils.pubTempHash2.Count
            Dim dgvrow As DataGridViewRow = sysUtils.pubTempHash2(i)
            ' The code is set first because its TextChanged clears the name, id, Tag and figures
            ' set after it.
            txt1KHBH.Text = dgvrow.Cells("编号").Value.ToString
            txt1KHBH.Tag = dgvrow.Cells("部门对象").Value.ToString
            txt1KHMC.Text = dgvrow.Cells("预算对象").Value.ToString
            txt1JBR.Text = dgvrow.Cells("报销验证").Value.ToString
            txt1SYYZ.Text = dgvrow.Cells("使用原则").Value.ToString
            txt1YSQJ.Text = dgvrow.Cells("预算期间").Value.ToString
            txt1YSJE.Text = dgvrow.Cells("预算金额").Value.ToString
            txt1YGZE.Text = dgvrow.Cells("已过账金额").Value.ToString
            txt1SYYS.Text = dgvrow.Cells("剩余预算").Value.ToString
            txt1KHID.Text = dgvrow.Cells("SYSBH").Value.ToString
            '显示文字
            If txt1YSQJ.Text.Length = 4 Then
                txt1YSQJ1.Text = txt1YSQJ.Text & sysUtils.readValue("年度预算", sysUtils.ShowTyp)
            ElseIf txt1YSQJ.Text.Length = 5 Then
                txt1YSQJ1.Text = txt1YSQJ.Text.Substring(0, 4) & sysUtils.readValue("年", sysUtils.ShowTyp) & txt1YSQJ.Text.Substring(4, 1) & "季度预算"
            ElseIf txt1YSQJ.Text.Length = 6 Then
                txt1YSQJ1.Text = txt1YSQJ.Text.Substring(0, 4) & sysUtils.readValue("年", sysUtils.ShowTyp) & txt1YSQJ.Text.Substring(4, 2) & "月份预算"
            ElseIf txt1KMMC.Text <> "" Then
                txt1KMBH.Text = ""
                Exit Sub
            End If
        Next
    End Sub
#End Region

#Region "明细查询条件"
    Private Sub btnXkm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnXkm.Click, txt1KMBH1.DoubleClick, txt1KMMC1.DoubleClick
        ' The filter needs no full name or level, so Nothing is passed for those boxes.
        ufrmYssyspz.pickSubject(txt1KMBH1, txt1KMMC1, txt1KMID1, Nothing, Nothing, Me.Tag)
    End Sub

    ' The detail filter's object: a department or a person; Tag 'T' or 'F' as the lines' E4.
    Private Sub btn1Xdx_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn1Xdx.Click, txt1KHBH1.DoubleClick, txt1KHMC1.DoubleClick
        ufrmYssyspz.pickObject(txt1KHBH1, txt1KHMC1, txt1KHID1, Me.Tag)
    End Sub

    ''' <summary>
    ''' A changed filter subject code clears its name and sets its id to 0 until a subject is picked
    ''' again.
    ''' </summary>
    Private Sub txt1KMBH1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt1KMBH1.TextChanged
        txt1KMMC1.Text = ""
        txt1KMID1.Text = "0"
    End Sub

    Private Sub txt1KHBH1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt1KHBH1.TextChanged
        txt1KHMC1.Text = ""
        txt1KHID1.Text = "0"
        ' Clearing the Tag drops the 'T'/'F' flag, so the filter no longer matches on a line's E4
        ' until an object is picked again.
        txt1KHBH1.Tag = ""
    End Sub
#End Region

End Class
