Imports SqlOleDb

Partial Public Class ufrmYssyspz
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

    Private Sub btnClsone_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClsone.Click, dgvMain.DoubleClick
        pnlIns.Visible = True
        pnlIns.BringToFront()
    End Sub

    Private Sub btnCancellr_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancellr.Click
        pnlIns.Visible = False
    End Sub

    ' The panel opens empty, ready for the subject.
    Private Sub pnlIns_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles pnlIns.VisibleChanged
        If pnlIns.Visible Then btn1Clear_Click(btn1Clear, e)
    End Sub

    ' Empties the entry: amounts and ids to 0, the rest blank.
    Private Sub btn1Clear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn1Clear.Click
        For Each ctl As Control In pnlIns.Controls
            If TypeOf ctl Is TextBox Then ctl.Text = IIf(ctl.Name.EndsWith("ID") Or Array.IndexOf(New String() {"txt1YSJE", "txt1SYYS", "txt1YGZE", "txt1DF", "txt1JF", "txt1DJ", "txt1SL", "txtBBJE", "txt1HL", "txt1KMJB"}, ctl.Name) >= 0, "0", "")
        Next
        cmb1ZY.SelectedIndex = -1
        cmb1ZY.Text = ""
        txt1KMBH.Focus()
    End Sub

    ' The subject picker: the budget subjects without sub-subjects. The code is set first, as its
    ' change clears the rest of the subject.
    Private Sub txt1KMBH_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txt1KMBH.DoubleClick, btnXyskm.Click, txt1KMMC.DoubleClick
        pickSubject(txt1KMBH, txt1KMMC, txt1KMID, txt1KMQC, txt1KMJB, Me.Tag)
    End Sub

    Private Sub txt1KMBH_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txt1KMBH.KeyDown
        If e.KeyCode = Keys.Enter Then txt1KMBH_DoubleClick(sender, e)
    End Sub

    Private Sub txt1KHBH_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txt1KHBH.KeyDown
        If e.KeyCode = Keys.Enter Then txt1KHBH_DoubleClick(sender, e)
    End Sub

    ' Enter in a code box opens its picker (KeyDown); its character is not typed into the box.
    Private Sub codeBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txt1KMBH.KeyPress, txt1KHBH.KeyPress, txt1KMBH1.KeyPress, txtEMPNO.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub txt1KMBH_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt1KMBH.TextChanged
        txt1KMMC.Text = ""
        txt1KMQC.Text = ""
        txt1KMJB.Text = "0"
        txt1KMID.Text = "0"
    End Sub

    ' The object's budget figures belong to the subject: another subject needs the object again.
    Private Sub txt1KMID_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt1KMID.TextChanged
        txt1KHBH.Text = ""
    End Sub

    Private Sub txt1KHBH_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt1KHBH.TextChanged
        txt1KHMC.Text = ""
        txt1KHID.Text = "0"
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
        pickDept(txt1BMBH, txt1BMMC, txt1BMID)
    End Sub

    Private Sub txt1EMPNO_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txt1EMPNO.DoubleClick
        pickRow("employees", "員工編號 编号,員工姓名 名称,部門 部门,職務 职务,SYSBH", "(部門<>N'away') and (zzzt=N'在职')", txt1EMPNO, txt1EMPNAM, txt1EMPID, Me.Tag)
    End Sub

    Private Sub txt1GSBH_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txt1GSBH.DoubleClick
        pickRow("tbsystyp", "BH 编号,VAL 名称,0 SYSBH", "(KIND=N'公司名称')", txt1GSBH, txt1GSMC, txt1GSID, Me.Tag)
    End Sub

    Private Sub txt1CKBH_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txt1CKBH.DoubleClick, txt1CKMC.DoubleClick
        pickRow("tbsystyp", "BH 编号,VAL 名称,0 SYSBH", "(KIND=N'仓库')", txt1CKBH, txt1CKMC, txt1CKID, Me.Tag)
    End Sub

    Private Sub txt1WLNO_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txt1WLNO.DoubleClick
        pickRow("products", "料品編號 编号,料品名稱 名称,產品類型 产品类型,sysbh SYSBH", "", txt1WLNO, txt1WLNAM, txt1WLID, Me.Tag)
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

    ' The line's department or person is the budget object's (E4 'T' a department, 'F' a person).
    Private Sub txt1KHID_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt1KHID.TextChanged
        Dim kind As String = IIf(Val(txt1KHID.Text) = 0, "", readValue(txt1KHBH.Tag, ""))
        txt1BMBH.Text = IIf(kind = "T", txt1KHBH.Text, "")
        txt1BMMC.Text = IIf(kind = "T", txt1KHMC.Text, "")
        txt1BMID.Text = IIf(kind = "T", txt1KHID.Text, "0")
        txt1EMPNO.Text = IIf(kind = "F", txt1KHBH.Text, "")
        txt1EMPNAM.Text = IIf(kind = "F", txt1KHMC.Text, "")
        txt1EMPID.Text = IIf(kind = "F", txt1KHID.Text, "0")
    End Sub

    ' Amounts take digits, one decimal point and one minus sign: ufrmBill's filter.
    Private Sub txtAmount_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txt1DF.KeyPress, txtFHE.KeyPress
        ufrmBill.txt_KeyPress(sender, e)
    End Sub

    ' The three period lists were filled row by row from 预算账期: one index, one period.
    Private Sub cmbBB_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbBB.SelectedIndexChanged, cmb1BBMC.SelectedIndexChanged, cmb1HL.SelectedIndexChanged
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
        CType(dgvMain.CurrentRow.DataBoundItem, DataRowView).Delete()
        dgvMain_CellValueChanged(dgvMain, Nothing)
    End Sub

    ' The totals of the lines: DFE (claims) and JFE (adjustments); also when a claim is opened.
    Private Sub dgvMain_CellValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgvMain.CellValueChanged, dgvView.DoubleClick
        If Not DsMain.Tables.Contains("D1") Then Exit Sub
        txtXX.Text = readValue(DsMain.Tables("D1").Compute("sum(DFE)", ""), "0")
        txtJFE.Text = readValue(DsMain.Tables("D1").Compute("sum(JFE)", ""), "0")
        txtXX.Text = IIf(txtXX.Text = "", "0", txtXX.Text)
        txtJFE.Text = IIf(txtJFE.Text = "", "0", txtJFE.Text)
    End Sub

    ' The total in words (大写), printed with the claim.
    Private Sub txtXX_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtXX.TextChanged, txtJFE.TextChanged
        txtDX.Text = AmountInWords(Val(IIf(myhashTab("BH") = "250021", txtXX.Text, txtJFE.Text)))
    End Sub

    ' An amount in words as a cheque writes it: 1234.5 gives 壹仟贰佰叁拾肆元伍角, 1000 gives
    ' 壹仟元整, 0 gives 零; a negative amount starts with 负.
    Friend Shared Function AmountInWords(ByVal amount As Decimal) As String
        Const digits As String = "零壹贰叁肆伍陆柒捌玖"
        Const units As String = "仟佰拾亿仟佰拾万仟佰拾元角分"
        Dim n As String = Math.Round(Math.Abs(amount) * 100).ToString("0")
        If n = "0" Or n.Length > units.Length Then Return IIf(n = "0", "零", n)
        Dim s As String = ""
        For i As Integer = 0 To n.Length - 1
            s &= digits(Val(n(i))) & units(units.Length - n.Length + i)
        Next
        s = System.Text.RegularExpressions.Regex.Replace(s, "零[仟佰拾]", "零")
        s = s.Replace("零角", "零").Replace("零分", "")
        s = System.Text.RegularExpressions.Regex.Replace(s, "零+", "零")
        s = s.Replace("零亿", "亿").Replace("零万", "万").Replace("亿万", "亿").Replace("零元", "元").TrimEnd("零"c).TrimStart("元"c)
        Return IIf(amount < 0, "负", "") & s & IIf(s.EndsWith("元"), "整", "")
    End Function

    ' The approved steps show their stamps.
    Private Sub txtSHZT_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSHZT.TextChanged, txtFHZT.TextChanged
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
        Dim pzz As Integer = cmbPZZ.SelectedIndex
        oRefresh()
        cmbPZZ.SelectedIndex = pzz
    End Sub

    ' Settlement: the claimant's outstanding loans are read again; with a balance the claim is to
    ' be settled against them (需要还款结算), else not settled, unless a cashier account fixed it.
    Private Sub btnJS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnJS.Click
        If txtEMPNAM.Text.Trim = "" Then
            MsgBox(readValue("请先选择报销人！", ShowTyp), MsgBoxStyle.OkOnly, readValue("提醒", ShowTyp)) : Exit Sub
        End If
        Dim cmd As New OleDbCommand("select sum(isnull(DAT11234,0)) from vTBYSMONEYYE where EMPID=?", pubConn)
        cmd.Parameters.Add("EMPID", OleDbType.BigInt).Value = CLng(Val(txtEXP01.Text))
        txtJSBH.Text = readValue(cmd.ExecuteScalar(), "")
        txtJSBH.Text = IIf(txtJSBH.Text = "", "0", txtJSBH.Text)
        If cmbJSFS.Enabled Then cmbJSFS.SelectedIndex = IIf(Val(txtJSBH.Text) > 0, 1, 0)
    End Sub
#End Region

#Region "明细查询条件"
    Private Sub btnXkm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnXkm.Click, txt1KMBH1.DoubleClick, txt1KMMC1.DoubleClick
        pickSubject(txt1KMBH1, txt1KMMC1, txt1KMID1, Nothing, Nothing, Me.Tag)
    End Sub

    ' The detail filter's object: a department or a person; Tag 'T' or 'F' as the lines' E4.
    Private Sub btn1Xdx_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn1Xdx.Click, txt1KHBH1.DoubleClick, txt1KHMC1.DoubleClick
        pickObject(txt1KHBH1, txt1KHMC1, txt1KHID1, Me.Tag)
    End Sub

    Private Sub txt1KMBH1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt1KMBH1.TextChanged
        txt1KMMC1.Text = ""
        txt1KMID1.Text = "0"
    End Sub

    Private Sub txt1KHBH1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt1KHBH1.TextChanged
        txt1KHMC1.Text = ""
        txt1KHID1.Text = "0"
        txt1KHBH1.Tag = ""
    End Sub

    ' Picks a budget subject without sub-subjects into the code, name and id boxes (and the full
    ' name and level when given); closed without a choice, they are emptied. The adjustment screen
    ' picks with it too.
    Friend Shared Sub pickSubject(ByVal code As TextBox, ByVal nam As TextBox, ByVal id As TextBox, ByVal fullNam As TextBox, ByVal level As TextBox, ByVal modTag As Object)
        Dim row As DataGridViewRow = pickList("tbyssyskm", "KMBH 编号,KMMC 预算科目,MEMO 科目全称,TYPNAM 科目类别,TMP5 级别,SYSBH", "(SYSBH NOT IN (select isnull(EXP3,0) from tbyssyskm))", " order by KMBH", modTag)
        code.Text = ""
        If row Is Nothing Then Return
        code.Text = row.Cells("编号").Value.ToString
        nam.Text = row.Cells("预算科目").Value.ToString
        If fullNam IsNot Nothing Then fullNam.Text = row.Cells("科目全称").Value.ToString
        If level IsNot Nothing Then level.Text = Val(readValue(row.Cells("级别").Value, ""))
        id.Text = row.Cells("SYSBH").Value.ToString
    End Sub

    ' Picks a budget object, a department or a person, into the code, name and id boxes; the code's
    ' Tag is 'T' or 'F' as the lines' E4. The adjustment screen picks with it too.
    Friend Shared Sub pickObject(ByVal code As TextBox, ByVal nam As TextBox, ByVal id As TextBox, ByVal modTag As Object)
        Dim row As DataGridViewRow = pickList("vTbysdeptandemp", "empbh 编号,empmc 预算对象,(case when isnull(xz,'')='部门预算' then 'T' else 'F' end) 部门对象,BMMC 所属部门,empid SYSBH", "", " order by bmid,bmbh,empbh", modTag)
        code.Text = ""
        If row Is Nothing Then Return
        code.Text = row.Cells("编号").Value.ToString
        code.Tag = row.Cells("部门对象").Value.ToString
        nam.Text = row.Cells("预算对象").Value.ToString
        id.Text = row.Cells("SYSBH").Value.ToString
    End Sub

    ' Picks a department of the department tree (ufrmTreedlg, as the loan screen's) into the code,
    ' name and id boxes; closed without a choice, they are emptied.
    Friend Shared Sub pickDept(ByVal code As TextBox, ByVal nam As TextBox, ByVal id As TextBox)
        pubStrTmp1 = "" : pubStrTmp2 = "" : pubStrTmp3 = "vdepartments"
        Call New ufrmTreedlg().ShowDialog()
        code.Text = pubStrTmp1
        nam.Text = IIf(pubStrTmp1 = "", "", pubStrTmp3)
        id.Text = IIf(pubStrTmp1 = "", "0", pubStrTmp2)
    End Sub

    ' Picks a row of a list (columns 编号, 名称, ..., SYSBH) into the code, name and id boxes; closed
    ' without a choice, they are emptied.
    Friend Shared Sub pickRow(ByVal table As String, ByVal fields As String, ByVal where As String, ByVal code As TextBox, ByVal nam As TextBox, ByVal id As TextBox, ByVal modTag As Object)
        Dim row As DataGridViewRow = pickList(table, fields, where, " order by 1", modTag)
        code.Text = ""
        nam.Text = ""
        id.Text = "0"
        If row Is Nothing Then Return
        code.Text = row.Cells("编号").Value.ToString
        nam.Text = row.Cells("名称").Value.ToString
        id.Text = row.Cells("SYSBH").Value.ToString
    End Sub

    ' Shows the list picker ufrmShowtip over table (its fields, condition and order) and returns
    ' the row picked last, Nothing when it is closed without a choice.
    Private Shared Function pickList(ByVal table As String, ByVal fields As String, ByVal where As String, ByVal order As String, ByVal modTag As Object) As DataGridViewRow
        Dim frm As New ufrmShowtip
        frm.thisCheck = False
        frm.thisImport = True
        frm.thisCondition = True
        frm.thisFilter = ""
        frm.thisSql(fields, where, order) = table
        frm.Tag = modTag
        pubTempHash2.Clear()
        frm.ShowDialog()
        Return If(pubTempHash2.Count = 0, Nothing, CType(pubTempHash2(pubTempHash2.Count), DataGridViewRow))
    End Function
#End Region

End Class
