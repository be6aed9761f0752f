' Sets up a voucher form derived from ufrmMore, switching between two modes depending on whether
' BH equals "250021". The load handler fills the lookup combos, and oRefresh simply re-runs that
' handler. oAddData relies on those lists to preset a new record: its group, settlement method,
' period, next sequence number and creator stamps. oPrtData picks the report pair for the current
' mode before the base print runs, then publishes header values through pubShareHash.
Imports JalsaVio.sysUtils

Partial Class ufrmYssyspz
    Inherits RALBETRA.ufrmMore

    ''' <summary>
    ''' Runs the base add first, then overwrites fields with defaults; always returns True.
    ''' </summary>
    Friend Overrides Function oAddData() As Boolean
        MyBase.oAddData()

        ' A new number from GetNewNO(6) is used only when AUTOBH is "1"; otherwise the number
        ' field is left as the base add set it.
        If myhashTab.Item("AUTOBH") = "1" Then
            edtForm.StrbhControl.Text = edtForm.GetNewNO(6)
        End If

        txtXX.Text = "0"                 ''//下划线没有输入指定为0
        txtDX.Text = "零"
        txtFJS.Text = "0"
        txtJFE.Text = "0"
        txtJSBH.Text = "0"
        txtEXP01.Text = "0"

        cmbJSFS.Enabled = True

        ' Load adds "Z" then "S", so index 0 selects Z when BH is 250021 and index 1 selects S
        ' otherwise, matching the group used in the sequence query below.
        cmbPZZ.SelectedIndex = IIf(myhashTab.Item("BH") = "250021", 0, 1)
        ' IIf evaluates both branches; with an empty list the current index is kept.
        cmbJSFS.SelectedIndex = IIf(cmbJSFS.Items.Count >= 1, 0, cmbJSFS.SelectedIndex) ''//对应结算方式如转账支票
        txtYER.Text = readValue(getFieldValue("tbcwparam", "valstr", " where namstr='ysnownian'"), "")
        txtYUE.Text = readValue(getFieldValue("tbcwparam", "valstr", " where namstr='ysnowyue'"), "")
        txtYERS.Text = readValue(getFieldValue("tbcwparam", "valnum", " where namstr='ysnownian'"), "")
        txtYUES.Text = readValue(getFieldValue("tbcwparam", "valnum", " where namstr='ysnowyue'"), "")

        ' The period is the year text followed directly by the month text, with no separator.
        txtMONQJ.Text = txtYER.Text & txtYUE.Text
        ' The next sequence is the highest pzxh plus one among vouchers of the same year and the
        ' same group (Z or S).
        txtPZXH.Text = readValue(getFieldValue("tbyssyspz", "max(isnull(pzxh,0))+1", " where yer=" & AddYh(txtYER.Text, 3) & " and (pzz=" & AddYh(IIf(myhashTab.Item("BH") = "250021", "Z", "S"), 3) & ")"), "")

        ' An empty lookup result, as when no earlier voucher matches, starts numbering at 1.
        txtPZXH.Text = IIf(txtPZXH.Text = "", "1", txtPZXH.Text)

        TextBox38.Text = pubEmpNo
        TextBox37.Text = pubEmpNam
        TextBox36.Text = Format(Date.Today, "yyyy-MM-dd") & " " & TimeOfDay.ToLongTimeString.Trim
        txtSHZT.Text = myhashTab.Item("HJ1_KSZT")
        txtFHZT.Text = myhashTab.Item("HJ2_KSZT")
        txtGZZT.Text = myhashTab.Item("HJ3_KSZT")

        txtYWRQ.Text = Format(Today.Date, "yyyy-MM-dd")
        txtPZRQ.Text = Format(Today.Date, "yyyy-MM-dd")

        tabEdit.SelectedTab = tabMain
        edtForm.StrbhControl.Focus()
        Return True
    End Function

    ''' <summary>
    ''' The button click and the text box double-click share one date picker.
    ''' </summary>
    Private Sub btnYJRQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPZRQ.Click, txtPZRQ.DoubleClick
        showDat(txtPZRQ)
    End Sub

    Private Sub btnYWRQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYWRQ.Click, txtYWRQ.DoubleClick
        showDat(txtYWRQ)
    End Sub

    ''' <summary>
    ''' Reloading clears and refills the combo lists.
    ''' </summary>
    Friend Overrides Function oRefresh() As Boolean
        ufrmYssyspz_Load(Nothing, Nothing)
        Return True
    End Function

    ''' <summary>
    ''' The report names must be set before the base print runs; the base always receives 10.
    ''' </summary>
    Friend Overrides Function oPrtData(Optional ByVal intStart As Integer = 10) As Boolean

        If myhashTab.Item("BH") = "250021" Then
            edtForm.repNam1 = "repYsbxd"
            edtForm.repfileNam1 = readValue("费用报销单(格式一)", ShowTyp)
            edtForm.repNam2 = "repYsbxd1"
            edtForm.repfileNam2 = readValue("费用报销单(格式二)", ShowTyp)
            MyBase.oPrtData(10)
            ' A blank PrintRepName falls back to the first report of the pair.
            edtForm.PrintRepName = IIf(edtForm.PrintRepName.Trim = "", "repYsbxd", edtForm.PrintRepName.Trim)
        Else
            edtForm.repNam1 = "repYstzd"
            edtForm.repfileNam1 = readValue("预算调整单(格式一)", ShowTyp)
            edtForm.repNam2 = "repYstzd1"
            edtForm.repfileNam2 = readValue("预算调整单(格式二)", ShowTyp)
            MyBase.oPrtData(10)
            edtForm.PrintRepName = IIf(edtForm.PrintRepName.Trim = "", "repYstzd", edtForm.PrintRepName.Trim)
        End If

        pubStrTmp3 = ""

        pubShareHash.Item("prtp1") = readValue(getFieldValue("tbsystyp", "val", " where kind=N'公司名称'"), ShowTyp)
        pubShareHash.Item("prtp2") = txtDX.Text
        pubShareHash.Item("prtp3") = readValue(getFieldValue("tbsystyp", "val", " where kind=N'公司地址'"), ShowTyp)


        Return True

    End Function

    ''' <summary>
    ''' Also called by oRefresh with Nothing arguments, so it must not use sender or e.
    ''' </summary>
    Private Sub ufrmYssyspz_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        cmbPZZ.Items.Clear()
        cmbPZZ.Items.Add("Z")
        cmbPZZ.Items.Add("S")

        ''//收款方式
        getFieldValues("tbsystyp", "val", "where kind=N'财务结算'", True, pubTempHash2, cmb1JSFS)

        ' The summary list kind depends on BH in the same way as the voucher group.
        getFieldValues("tbsystyp", "val", "where kind=N" & AddYh(IIf(myhashTab.Item("BH") = "250021", "报销摘要", "调整摘要"), 3), True, pubTempHash2, cmb1ZY)

        cmbBB.Items.Clear()
        cmb1HL.Items.Clear()
        cmb1BBMC.Items.Clear()

        ''//账期
        ExecSQL("select VAL,MEMO,(case when isnull(SHOW,'')<>'' then isnull(SHOW,'') else '1' end) EXP from tbsystyp where kind=N'预算账期'", True, pubRead1, True, pubComm1)
        ' Each row adds to all three combos, so one index refers to the same row in each; an empty
        ' SHOW is read as '1'.
        While pubRead1.Read
            cmb1BBMC.Items.Add(readValue(pubRead1.GetValue(0), ShowTyp))
            cmbBB.Items.Add(readValue(pubRead1.GetValue(1), ShowTyp))
            cmb1HL.Items.Add(readValue(pubRead1.GetValue(2), ShowTyp))
        End While

        ''//悬浮帮助
        lbBB.Tag = "N"

    End Sub

End Class
