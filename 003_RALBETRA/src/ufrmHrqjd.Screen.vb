' Loan application form on the ufrmTabOne framework: oInitData wires the edit panels, the three
' approval stages and the list filter into edtForm, oAddData fills a new bill's defaults, and
' oPrtData names the report and its header values. The pickers fill the borrower, department and
' clearing claim, and the borrower's post (txtZW) loads its reimbursement standards into DsMain's
' TBYSSYSBZ table, which both the standards grid and the print detail (prtdetTab1) use. Pickers
' pass results through the shared pubTempHash2 and pubStrTmp1 to pubStrTmp3, so each one clears
' them before opening its dialog.
Imports JalsaVio
Imports System.Windows.Forms.DataGridView
Imports System.Data
Imports System.Data.SqlClient
Imports SqlOleDb


Partial Public Class ufrmHrqjd
    Inherits ufrmTabOne

    '在此类子类中重写oprtdata
    Friend Overrides Function oPrtData(Optional ByVal intStart As Integer = 10) As Boolean
        ' The report names are set before the base print runs; a blank PrintRepName afterwards
        ' falls back to repHrsqd.
        edtForm.repNam1 = "repHrsqd"
        edtForm.repfileNam1 = readValue("借款申请单", ShowTyp)
        MyBase.oPrtData(10)
        edtForm.PrintRepName = IIf(edtForm.PrintRepName.Trim = "", "repHrsqd", edtForm.PrintRepName.Trim)
        '增加用于报表打印的变量输出
        pubStrTmp3 = ""
        ' Header values for the report: the company name from tbsystyp, the current user, and an
        ' audit mark that is blank only while txtSHZT reads 未审核.
        pubShareHash("prtp1") = readValue(getFieldValue("tbsystyp", "val", " where kind=N'公司名称'"), ShowTyp)
        pubShareHash("prtp2") = pubEmpNam
        pubShareHash("prtp3") = readValue(IIf(txtSHZT.Text.Trim = "未审核", "", "已审核"), ShowTyp)
        Return True
    End Function

    ''' <summary>
    ''' Borrower picker over employees, leaving out the away department and the two SYS accounts.
    ''' The picks are read from pubTempHash2, which is cleared first so no earlier dialog's rows
    ''' remain; each pick overwrites the boxes, so the last one wins.
    ''' </summary>
    Private Sub txtGH_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGH.DoubleClick, btnXjkr.Click
        Dim obj As New JalsaVio.ufrmShowtip
        obj.thisCheck = False
        obj.thisImport = True
        obj.thisCondition = True
        obj.thisFilter = ""
        obj.thisSql("員工編號 员工编号,DEPT 部门,員工姓名 姓名,SEXTYP 性别,籍貫,職務 岗位类别,isnull(PwdValidDays,0) 序号,SYSBH", _
                    "(部門<>'away') and (員工編號<>'SYS01') and (員工編號<>'SYS02')", "order by 員工姓名") = "employees"
        obj.Tag = Me.Tag
        sysUtils.pubTempHash2.Clear()
        obj.ShowDialog()
        For i As Integer = 1 To sysUtils.pubTempHash2.Count
            Dim dgvr As DataGridViewRow = sysUtils.pubTempHash2.Item(i)
            txtGH.Text = dgvr.Cells("员工编号").Value.ToString
            txtNAM.Text = dgvr.Cells("姓名").Value.ToString
            txtZW.Text = dgvr.Cells("岗位类别").Value.ToString
            txtBM.Text = dgvr.Cells("部门").Value.ToString
            ' PwdValidDays comes in under the 序号 alias, defaulting to 0 in the query and again
            ' below when the cell is blank.
            txtBMH.Text = dgvr.Cells("序号").Value.ToString
            txtEMPID.Text = dgvr.Cells("SYSBH").Value.ToString
            txtBMH.Text = IIf(txtBMH.Text = "", "0", txtBMH.Text)
            ' The borrower's HSTYP for the bill's year (txtYER) selects the loan type: A, B and C
            ' each map to one item, and any other value, including no row, falls back to the
            ' temporary loan. If that item is not in the list, IndexOf gives -1 and the selection
            ' is cleared.
            Dim hsTyp As String = readValue(getFieldValue("TBYSMONEY", "HSTYP", _
                                                          " WHERE YER=" & sysUtils.AddYh(txtYER.Text.Trim, 3) & _
                                                          " AND EMPID=" & sysUtils.AddYh(txtEMPID.Text, 3)), "")
            If hsTyp = "A" Then
                txtCFNAM.SelectedIndex = txtCFNAM.Items.IndexOf("出纳备用金提款")
            ElseIf hsTyp = "B" Then
                txtCFNAM.SelectedIndex = txtCFNAM.Items.IndexOf("定额备用金借款")
            ElseIf hsTyp = "C" Then
                txtCFNAM.SelectedIndex = txtCFNAM.Items.IndexOf("临时备用金借款")
            Else
                txtCFNAM.SelectedIndex = txtCFNAM.Items.IndexOf("临时备用金借款")
            End If

        Next
    End Sub

    Friend Overrides Function oAddData() As Boolean
        ' With AUTOBH on, the number is JK, then yyMMdd cut to its first four digits (year and
        ' month), then edtForm's four-digit sequence.
        If myhashTab("AUTOBH") = "1" Then txtBH.Text = "JK" & Format(Today.Date, "yy-MM-dd").Replace("-", "").Substring(0, 4) & edtForm.GetNewNO(4)
        ' Budget year then month from tbcwparam, joined with spaces removed; txtGH_DoubleClick
        ' uses this as the YER key.
        Dim strYm As String = readValue(getFieldValue("tbcwparam", "valstr", " where namstr='ysnownian'"), "")
        strYm &= readValue(getFieldValue("tbcwparam", "valstr", " where namstr='ysnowyue'"), "")
        txtYER.Text = strYm.Replace(" ", "")
        txtISJ.Text = "0"
        txtDay.Text = "0"
        txtBMH.Text = "0"
        txtEMPID.Text = "0"
        txtHour.Text = "0"
        txtNJTS.Text = "0"
        txtTXBZ.Text = "0"
        txtJTBZ.Text = "0"
        txtLEFTDAY.Text = "0"
        TextBox38.Text = pubEmpNo
        TextBox37.Text = pubEmpNam
        ' 零 is what the amount-in-words box shows for the zero amount set above.
        txtQT.Text = "零"
        txtDat.Text = Format(Today.Date, "yyyy-MM-dd")
        ' Setting the start date raises txtKSRQ_TextChanged, which recounts the days only once an
        ' end date is also set.
        txtKSRQ.Text = Format(Today.Date, "yyyy-MM-dd")
        TextBox36.Text = Format(DateTime.Today, "yyyy-MM-dd") & " " & TimeOfDay.ToLongTimeString.Trim
        txtGH.Text = ""
        txtNAM.Text = ""
        txtBMH.Text = "0"
        txtBM.Text = ""
        txtSHZT.Text = CStr(myhashTab("HJ1_KSZT"))
        txtQRZT.Text = CStr(myhashTab("HJ2_KSZT"))
        txtLDZT.Text = CStr(myhashTab("HJ3_KSZT"))
        ' The first loan type is chosen only when there are items and none is selected yet.
        txtCFNAM.SelectedIndex = IIf(txtCFNAM.Items.Count > 0 And txtCFNAM.SelectedIndex < 0, 0, txtCFNAM.SelectedIndex)
        txtBH.Focus()
        Return True
    End Function

    Friend Overrides Function oRefresh() As Boolean
        ' Runs the Load handler again, so the loan types are read anew.
        ufrmHrqjd_Load(Nothing, Nothing)
        Return True
    End Function

    Friend Overrides Function oInitData() As Boolean
        edtForm.FormKind = 1
        edtForm.MultiChkBox = False
        edtForm.StrbhControl = txtBH
        edtForm.EditContain1 = TabPage2
        edtForm.EditContain2 = pnlEdit
        edtForm.EditContain3 = pnlChk
        edtForm.EditContain4 = grpStandard
        edtForm.EditContain5 = GroupBox1
        edtForm.PrintRepName = "repHrsqd"
        edtForm.MainAdpt = adtMain
        edtForm.Mainds = DsMain
        edtForm.Mainsel = " * "
        ' Each approval stage (HJ1 to HJ3) gets its status, user, date and staff-number boxes.
        edtForm.HJ1_Stat = txtSHZT
        edtForm.HJ1_User = txtSHNAM
        edtForm.HJ1_Date = txtSHDAT
        edtForm.HJ1_GH = txtSHGH
        edtForm.HJ2_Stat = txtQRZT
        edtForm.HJ2_User = txtQRNAM
        edtForm.HJ2_Date = txtQRDAT
        edtForm.HJ2_GH = txtQRGH
        edtForm.HJ3_Stat = txtLDZT
        edtForm.HJ3_User = txtLDNAM
        edtForm.HJ3_Date = txtLDDAT
        edtForm.HJ3_GH = txtLDGH
        Dim strWhe As String = ""
        edtForm.Buildwhe = "(1=1)"
        If TextBox1.Text.Trim <> "" Then
            ' The search text is matched with LIKE against up to five configured fields (ZD1 to
            ' ZD5), joined by or; fields left empty are skipped.
            strWhe = strWhe & returnStr(myhashTab("ZD1").ToString.Trim <> "", " or (" & myhashTab("ZD1").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            strWhe = strWhe & returnStr(myhashTab("ZD2").ToString.Trim <> "", " or (" & myhashTab("ZD2").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            strWhe = strWhe & returnStr(myhashTab("ZD3").ToString.Trim <> "", " or (" & myhashTab("ZD3").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            strWhe = strWhe & returnStr(myhashTab("ZD4").ToString.Trim <> "", " or (" & myhashTab("ZD4").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            strWhe = strWhe & returnStr(myhashTab("ZD5").ToString.Trim <> "", " or (" & myhashTab("ZD5").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            ' Substring(3) drops the leading " or", so ZD1=BH and ZD2=EMPNAM with text A become "
            ' (BH like N...A...) or (EMPNAM like N...A...)", added as "(1=1) and ( ... )".
            If strWhe.Trim <> "" Then strWhe = strWhe.Substring(3, strWhe.Length - 3)
        End If
        edtForm.Buildwhe = edtForm.Buildwhe & returnStr(strWhe.Trim = "", "", " and (" & strWhe & ")")
        strWhe = ""
        ' The date range applies only when chkDat is ticked and a date field (MASTDAT) is
        ' configured.
        If chkDat.Checked And myhashTab("MASTDAT").ToString <> "" Then
            strWhe = "(" & myhashTab("MASTDAT").ToString.Trim & " between " & AddYh(dat1.Text, 3) & " and "
            strWhe = strWhe & AddYh(dat2.Text, 3) & ")"
        End If
        edtForm.Buildwhe = edtForm.Buildwhe & returnStr(strWhe.Trim = "", "", " and (" & strWhe & ")")
        edtForm.Buildord = CStr(myhashTab("ORDERPX"))
        ' The print detail table is the standards table that txtZW_TextChanged fills.
        edtForm.prtdetTab1 = "TBYSSYSBZ"
        picSign1 = picSH
        picSign2 = picQR
        picSign3 = picLD
        Return True
    End Function

    Friend Overrides Function oDelData() As Boolean
        ' Rows.Find looks the row up by the primary key of the master table, using the bill's key
        ' in lbSysbh.
        Dim dr As DataRow = edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Rows.Find(lbSysbh.Text.Trim)
        If dr IsNot Nothing Then
            ' The delete goes to the database through the adapter, and AcceptChanges then clears
            ' the row's deleted state; if the row is not found, nothing is deleted and False is
            ' returned.
            dr.Delete()
            edtForm.MainAdpt.Update(edtForm.Mainds, CStr(myhashTab("MASTTAB")))
            edtForm.Mainds.Tables(myhashTab("MASTTAB")).AcceptChanges()
            dgvView.Refresh()
            dgvView.Update()
            Return True
        Else
            Return False
        End If
    End Function

    ' The loan types (tbsystyp 借款单别); a refresh reads them again.
    Private Sub ufrmHrqjd_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        getFieldValues("tbsystyp", "val", "where kind=N'借款单别' order by bh", True, Nothing, txtCFNAM)
    End Sub

    ' The standards panel's grid shows the post's standards, the table the print hands on.
    Private Sub ufrmHrqjd_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Standards for the current post are loaded before the grid's columns are built and it is
        ' bound to TBYSSYSBZ. The handlers are added here because Shown fires only once per form,
        ' so they are not attached twice.
        txtZW_TextChanged(Nothing, Nothing)
        dgvMain.Tag = myhashTab("DGRDDET1")
        initGridColumns(myhashTab("BH"), myhashTab("DGRDDET1"), dgvMain, pubEmpNo, False, "(isshow=1)", myhashTab("T19") <> "1", myhashTab("T20") <> "1", True)
        dgvMain.DataMember = "TBYSSYSBZ"
        AddHandler dgvMain.DataError, AddressOf grdDataError
        AddHandler dgvMain.RowPostPaint, AddressOf RowPostPaint
        AddHandler dgvMain.CellFormatting, AddressOf CellFormatting
        AddHandler dgvMain.MouseUp, AddressOf GridMouseUp
    End Sub

    ' Enter in the borrower's number opens the borrower picker.
    Private Sub txtGH_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGH.KeyPress
        If e.KeyChar = Chr(13) Then txtGH_DoubleClick(sender, e)
    End Sub

    ' The department picker (the department tree of ufrmTreedlg): the department's name and id.
    Private Sub txtBM_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBM.DoubleClick, btnXbm.Click
        ' pubStrTmp3 passes the view name in and carries the department name out; a non-empty
        ' pubStrTmp1 marks a pick.
        pubStrTmp1 = "" : pubStrTmp2 = "" : pubStrTmp3 = "vdepartments"
        Call New ufrmTreedlg().ShowDialog()
        ' In this single-line If both assignments after the colon are conditional, so a cancelled
        ' dialog changes neither box.
        If pubStrTmp1 <> "" Then txtBM.Text = pubStrTmp3 : txtBMH.Text = pubStrTmp2
    End Sub

    Private Sub txtBM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBM.KeyPress
        If e.KeyChar = Chr(13) Then txtBM_DoubleClick(sender, e)
    End Sub

    ' The claim that clears the loan: an expense claim (PZZ 'Z'), found by its claimant's name in
    ' the picker.
    Private Sub txtCFGH_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCFGH.DoubleClick
        ' Only the last pick's SYSBH is kept in txtCFGH.
        Dim obj As New JalsaVio.ufrmShowtip
        obj.thisCheck = False
        obj.thisImport = True
        obj.thisCondition = True
        obj.thisFilter = ""
        obj.thisSql("EMPNAM 报销人,PZBH 报销单号,PZRQ 报销日期,MEMO 摘要,SYSBH", "(PZZ='Z')", "order by PZBH") = "TBYSSYSPZ"
        obj.Tag = Me.Tag
        sysUtils.pubTempHash2.Clear()
        obj.ShowDialog()
        For i As Integer = 1 To sysUtils.pubTempHash2.Count
            txtCFGH.Text = CType(sysUtils.pubTempHash2.Item(i), DataGridViewRow).Cells("SYSBH").Value.ToString
        Next
    End Sub

    Private Sub btnZZRQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZZRQ.Click
        showDat(txtDat)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        showDat(txtKSRQ)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        showDat(txtJSRQ)
    End Sub

    ' The trip's days, both dates counted, once both dates are set.
    Private Sub txtKSRQ_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKSRQ.TextChanged, txtJSRQ.TextChanged
        If IsDate(txtKSRQ.Text) And IsDate(txtJSRQ.Text) Then
            ' Both ends count: an end date two days after the start gives 3, and an end date
            ' before the start is held at 0.
            txtNJTS.Text = Math.Max(DateDiff(DateInterval.Day, CDate(txtKSRQ.Text), CDate(txtJSRQ.Text)) + 1, 0).ToString
        End If
    End Sub

    ' Numbers only, through ufrmBill's filter.
    Private Sub txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtISJ.KeyPress, txtNJTS.KeyPress, _
        txtDay.KeyPress, txtHour.KeyPress, txtLEFTDAY.KeyPress
        ufrmBill.txt_KeyPress(sender, e)
    End Sub

    ' The amount in words (大写) beside the amount; "零" for none.
    Private Sub txtISJ_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtISJ.TextChanged
        ' Val reads any text that is not a number as 0.
        txtQT.Text = ufrmYssyspz.AmountInWords(Val(txtISJ.Text))
    End Sub

    ' The post's reimbursement standards (TBYSSYSBZ): its rows fill the standards panel's grid and
    ' the first fills the boxes: lodging, meals, transport, phone, other and the vehicle.
    Private Sub txtZW_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZW.TextChanged
        ' OleDb parameters are matched by position on ?, so the GWMC name is only a label.
        Dim adp As New OleDbDataAdapter("select * from TBYSSYSBZ where GWMC=? order by ITEMID", pubConn)
        adp.SelectCommand.Parameters.AddWithValue("GWMC", txtZW.Text.Trim)
        ' Cleared before the fill so rows from the previous post do not pile up in the grid.
        If DsMain.Tables.Contains("TBYSSYSBZ") Then DsMain.Tables("TBYSSYSBZ").Clear()
        adp.Fill(DsMain, "TBYSSYSBZ")
        ' With no standards row, a detached blank row is read instead, so the boxes are reset
        ' rather than keeping the previous post's figures.
        Dim std As DataRow = DsMain.Tables("TBYSSYSBZ").NewRow
        If DsMain.Tables("TBYSSYSBZ").Rows.Count > 0 Then std = DsMain.Tables("TBYSSYSBZ").Rows(0)
        txtDay.Text = Val(readValue(std("ZSBZ"))).ToString
        txtHour.Text = Val(readValue(std("HSBZ"))).ToString
        txtJTBZ.Text = Val(readValue(std("JTBZ"))).ToString
        txtTXBZ.Text = Val(readValue(std("TXBZ"))).ToString
        txtLEFTDAY.Text = Val(readValue(std("QTBZ"))).ToString
        txtJTGJ.Text = readValue(std("JTGJ"))
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Brought to the front so the panel is not hidden behind the edit panels; Button10 and
        ' Button11 hide it again.
        grpStandard.Visible = True
        grpStandard.BringToFront()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click, Button11.Click
        grpStandard.Visible = False
    End Sub
End Class
