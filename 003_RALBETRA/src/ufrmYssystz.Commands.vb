' Sets up a budget entry form that serves two voucher kinds, chosen by whether myhashTab("BH")
' equals "250021": that case uses voucher group "Z", reimbursement summaries and reimbursement
' reports, and any other value uses group "S" with adjustment summaries and reports. The Load
' handler fills the combo boxes; oAddData then fills defaults into a new record. oRefresh reruns
' the Load handler, and oPrtData picks the report files and fills the shared print values before
' printing.
Imports JalsaVio
Partial Public Class ufrmYssystz
    Inherits RALBETRA.ufrmMore

    '----------版本号V1 ---用于标记升级的数据解释格式

    '生成新的单号
    Friend Overrides Function oAddData() As Boolean
        MyBase.oAddData()
        '新增时，生成新的单号
        If myhashTab("AUTOBH") = "1" Then
            edtForm.StrbhControl.Text = edtForm.GetNewNO(6)
        End If
        txtXX.Text = "0"
        txtDX.Text = "零"
        txtFJS.Text = "0"
        txtJFE.Text = "0"
        txtEXP01.Text = "0"
        ' Index 0 is "Z" and index 1 is "S", in the order the Load handler adds them, so the
        ' handler must have run before this line.
        cmbPZZ.SelectedIndex = IIf(myhashTab("BH") = "250021", 0, 1)

        '期间
        txtYER.Text = sysUtils.readValue(sysUtils.getFieldValue("tbcwparam", "valstr", " where namstr='ysnownian'"), "")
        txtYUE.Text = sysUtils.readValue(sysUtils.getFieldValue("tbcwparam", "valstr", " where namstr='ysnowyue'"), "")

        '预算年月取成数字
        txtYERS.Text = sysUtils.readValue(sysUtils.getFieldValue("tbcwparam", "valnum", " where namstr='ysnownian'"), "")
        ' The text and numeric forms of the year and month come from the same tbcwparam rows, one
        ' read from valstr and the other from valnum.
        txtYUES.Text = sysUtils.readValue(sysUtils.getFieldValue("tbcwparam", "valnum", " where namstr='ysnowyue'"), "")

        ' The period is the year text and month text joined with no separator, so any zero padding
        ' comes only from the stored month text.
        txtMONQJ.Text = txtYER.Text & txtYUE.Text

        '凭证号
        txtPZXH.Text = sysUtils.readValue(sysUtils.getFieldValue("tbyssyspz", "max(isnull(pzxh,0))+1", " where yer=" & sysUtils.AddYh(txtYER.Text, 3) & " and (pzz=" & sysUtils.AddYh(IIf(myhashTab("BH") = "250021", "Z", "S"), 3) & ")"), "")

        ' When no voucher exists yet for this year and group, the lookup returns an empty string,
        ' so numbering starts at 1 for each year and each group.
        txtPZXH.Text = IIf(txtPZXH.Text = "", "1", txtPZXH.Text)

        '制单人
        TextBox38.Text = JalsaVio.sysUtils.pubEmpNo
        TextBox37.Text = JalsaVio.sysUtils.pubEmpNam
        '制单时间
        TextBox36.Text = Format(Date.Today, "yyyy-MM-dd") & " " & TimeOfDay.ToLongTimeString.Trim
        '审核状态
        txtSHZT.Text = myhashTab("HJ1_KSZT")

        '发票状态
        txtFHZT.Text = myhashTab("HJ2_KSZT")

        '勾帐状态
        txtGZZT.Text = myhashTab("HJ3_KSZT")
        txtYWRQ.Text = Format(DateAndTime.Today.Date, "yyyy-MM-dd")
        txtPZRQ.Text = Format(DateAndTime.Today.Date, "yyyy-MM-dd")

        '默认新增时跳到主页面
        tabEdit.SelectedTab = tabMain
        ' The Main tab is selected before focusing the number box, so the focused control is on
        ' the visible page.
        edtForm.StrbhControl.Focus()

        Return True
    End Function

    Private Sub btnYJRQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPZRQ.Click, txtPZRQ.DoubleClick

        showDat(txtPZRQ)
    End Sub
    Private Sub btnYWRQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYWRQ.Click, txtYWRQ.DoubleClick
        showDat(txtYWRQ)
    End Sub

    '刷新
    Friend Overrides Function oRefresh() As Boolean
        ' A refresh clears and refills every combo box filled in the Load handler, because that
        ' handler clears the lists before adding items.
        ufrmYssystz_Load(Nothing, Nothing)
        Return True
    End Function
    Friend Overrides Function oPrtData(Optional ByVal intStart As Integer = 10) As Boolean

        If myhashTab("BH") = "250021" Then
            edtForm.repNam1 = "repYsbxd"
            edtForm.repfileNam1 = sysUtils.readValue("费用报销单(格式一)", sysUtils.ShowTyp)
            edtForm.repNam2 = "repYsbxd1"
            edtForm.repfileNam2 = sysUtils.readValue("费用报销单(格式二)", sysUtils.ShowTyp)
            ' The base print routine runs only after both report names and files are set, so it
            ' sees the set matching this voucher kind.
            MyBase.oPrtData(10)

            ' When the base routine leaves no report chosen, the first format is used.
            edtForm.PrintRepName = IIf(edtForm.PrintRepName.Trim = "", "repYsbxd", edtForm.PrintRepName.Trim)
        Else
            edtForm.repNam1 = "repYstzd"
            edtForm.repfileNam1 = sysUtils.readValue("预算调整单(格式一)", sysUtils.ShowTyp)
            edtForm.repNam2 = "repYstzd1"
            edtForm.repfileNam2 = sysUtils.readValue("预算调整单(格式二)", sysUtils.ShowTyp)
            MyBase.oPrtData(10)

            edtForm.PrintRepName = IIf(edtForm.PrintRepName.Trim = "", "repYstzd", edtForm.PrintRepName.Trim)
        End If
        sysUtils.pubStrTmp3 = ""
        sysUtils.pubShareHash("prtp1") = sysUtils.readValue(sysUtils.getFieldValue("tbsystyp", "val", " where kind=N'公司名称'"), sysUtils.ShowTyp)
        ' Each prtp value is stored in the shared hash for the report to read; prtp2 is the amount
        ' in words.
        sysUtils.pubShareHash("prtp2") = txtDX.Text
        sysUtils.pubShareHash("prtp3") = sysUtils.readValue(sysUtils.getFieldValue("tbsystyp", "val", " where kind=N'公司地址'"), sysUtils.ShowTyp)
        Return True
    End Function
    Private Sub ufrmYssystz_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbPZZ.Items.Clear()
        cmbPZZ.Items.Add("Z")
        cmbPZZ.Items.Add("S")

        sysUtils.getFieldValues("tbsystyp", "val", "where kind=N'财务结算'", True, sysUtils.pubTempHash2, cmb1JSFS)

        sysUtils.getFieldValues("tbsystyp", "val", "where kind=N" & sysUtils.AddYh(IIf(myhashTab("BH") = "250021", "报销摘要", "调整摘要"), 3), True, sysUtils.pubTempHash2, cmb1ZY)
        '预算，年、月
        cmbBB.Items.Clear()
        cmb1HL.Items.Clear()
        cmb1BBMC.Items.Clear()
        ' When SHOW is null or empty, the EXP column becomes '1'. The three combos get one item
        ' per row, so the same index in each refers to the same row.
        sysUtils.ExecSQL("select VAL,MEMO,(case when isnull(SHOW,'')<>'' then isnull(SHOW,'') else '1' end) EXP from tbsystyp where kind=N'预算账期'", True, sysUtils.pubRead1, True, sysUtils.pubComm1)
        Do While sysUtils.pubRead1.Read
            cmb1BBMC.Items.Add(sysUtils.readValue(sysUtils.pubRead1.GetValue(0), sysUtils.ShowTyp))
            cmbBB.Items.Add(sysUtils.readValue(sysUtils.pubRead1.GetValue(1), sysUtils.ShowTyp))
            cmb1HL.Items.Add(sysUtils.readValue(sysUtils.pubRead1.GetValue(2), sysUtils.ShowTyp))
        Loop
        lbBB.Tag = "N"
    End Sub

End Class
