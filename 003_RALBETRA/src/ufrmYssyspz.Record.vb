' Edits either an expense reimbursement voucher or a budget adjustment, chosen by myhashTab("BH"):
' "250021" gives the reimbursement layout and any other value gives the adjustment layout. When
' the form is shown, it relabels controls and copies the settlement choices into the grid columns.
' oInitData wires the approval fields and edit containers into edtForm, then builds master and
' detail WHERE clauses from the search controls before calling the base initialisation. oSavData
' checks the detail grid and settlement choice, copies the header controls into a master-table row
' and writes it through the adapter. The employee picker fills in the claimant, loan balance and
' settlement method that oSavData later stores.
Imports SqlOleDb
Imports JalsaVio
Imports JalsaVio.sysUtils
Partial Public Class ufrmYssyspz
    Inherits ufrmMore

    Private Sub ufrmYssyspz_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        MyBase.oInitData()


        ' Both grids' JSFS combo columns get the same items as cmb1JSFS, so stored JSFS values can
        ' be shown in either grid.
        For i As Integer = 0 To cmb1JSFS.Items.Count - 1
            CType(dgvMain.Columns("JSFS"), DataGridViewComboBoxColumn).Items.Add(cmb1JSFS.Items(i).ToString)
            CType(rmvDetail.Columns("JSFS"), DataGridViewComboBoxColumn).Items.Add(cmb1JSFS.Items(i).ToString)
        Next
        pnlIns.Visible = False

        lbBXRQ.Text = IIf(myhashTab("BH") = "250021", "报销日期", "调整日期")
        lbTitle.Text = IIf(myhashTab("BH") = "250021", "费用报销单", "预算调整")
        lbBXR.Text = IIf(myhashTab("BH") = "250021", "报 销 人*", "经 办 人*")
        lbBXJE.Text = IIf(myhashTab("BH") = "250021", "报销金额", "调整差额")
        lbJE.Text = IIf(myhashTab("BH") = "250021", "报销金额", "调整金额")
        ' The "T"/"F" strings only turn the BH test into a Boolean: lbJFE and txtJFE show on the
        ' adjustment layout, while lbDFE and txtXX show on the reimbursement layout.
        lbJFE.Visible = IIf(myhashTab("BH") = "250021", "T", "F") = "F"
        txtJFE.Visible = IIf(myhashTab("BH") = "250021", "T", "F") = "F"
        lbDFE.Visible = IIf(myhashTab("BH") = "250021", "T", "F") = "T"
        txtXX.Visible = IIf(myhashTab("BH") = "250021", "T", "F") = "T"
        ' Cleared first so that only the reimbursement layout merges cells with equal voucher
        ' number and date; the adjustment layout merges none.
        rmvDetail.MergeColumnNames.Clear()
        If myhashTab("BH") = "250021" Then
            rmvDetail.MergeColumnNames.Add("PZBH")
            rmvDetail.MergeColumnNames.Add("PZRQ")
        Else

        End If

        lbJFE.Text = readValue("金额合计", ShowTyp)


        ' The z-order changes keep chkYue above the detail panel and the toolbar.
        pnlDet.SendToBack()
        chkYue.BringToFront()
        pnlToolBar.SendToBack()


    End Sub
    Friend Overrides Function oInitData() As Boolean
        Dim whe As String = ""
#Region "初始化编辑类对象"
        edtForm.FormKind = TemplateKind.M20

        ' Each approval stage (HJ1 to HJ3) gets its status, user, date and staff-number box; txtBH
        ' is the number control that GetNewNO refills in oSavData.
        With edtForm
            .HJ1_Stat = txtSHZT
            .HJ1_User = txtSHNAM
            .HJ1_Date = txtSHDAT
            .HJ1_GH = txtSHGH
            .HJ2_Stat = txtFHZT
            .HJ2_User = txtFHNAM
            .HJ2_Date = txtFHDAT
            .HJ2_GH = txtFHGH
            .HJ3_Stat = txtGZZT
            .HJ3_User = txtGZNAM
            .HJ3_Date = txtGZDAT
            .HJ3_GH = txtGZGH
            .MultiChkBox = False
            .StrbhControl = txtBH
            .EditContain1 = TabPage2
            .EditContain2 = pnlDettop
            .EditContain3 = pnlDetbottom
            .PrintRepName = IIf(myhashTab("BH") = "250021", "repYsbxd", "repYstzd")
            .MainAdpt = adtMain
            .Mainds = DsMain

            .Mainsel = "*"
            ' Both clauses start as (1=1), so every filter below can be appended as " and (...)"
            ' without checking whether an earlier one exists.
            .Buildwhe = "(1=1)"
            .BuildwheDet = "(1=1)"
        End With

#End Region

#Region "特殊条件"
        If TextBox1.Text.Trim <> "" Then
            ' Each field named in ZD1 to ZD5 adds an OR'd LIKE test on the keyword; a blank field
            ' name adds nothing.
            whe += returnStr(myhashTab("ZD1").ToString.Trim <> "", " or (" + myhashTab("ZD1").ToString.Trim + " like N" + AddYh("%" + TextBox1.Text.Trim + "%", 3) + ")", "")
            whe += returnStr(myhashTab("ZD2").ToString.Trim <> "", " or (" + myhashTab("ZD2").ToString.Trim + " like N" + AddYh("%" + TextBox1.Text.Trim + "%", 3) + ")", "")
            whe += returnStr(myhashTab("ZD3").ToString.Trim <> "", " or (" + myhashTab("ZD3").ToString.Trim + " like N" + AddYh("%" + TextBox1.Text.Trim + "%", 3) + ")", "")
            whe += returnStr(myhashTab("ZD4").ToString.Trim <> "", " or (" + myhashTab("ZD4").ToString.Trim + " like N" + AddYh("%" + TextBox1.Text.Trim + "%", 3) + ")", "")
            whe += returnStr(myhashTab("ZD5").ToString.Trim <> "", " or (" + myhashTab("ZD5").ToString.Trim + " like N" + AddYh("%" + TextBox1.Text.Trim + "%", 3) + ")", "")
            ' Drops the leading " or": " or (A like N'%x%') or (B like N'%x%')" becomes " (A like
            ' N'%x%') or (B like N'%x%')", which is then wrapped in " and (...)".
            If whe.Trim <> "" Then whe = whe.Substring(3, whe.Length - 3)


        End If

        ''''''''''''''''''''''''''''''''''''''''''
        edtForm.Buildwhe = edtForm.Buildwhe + returnStr(whe.Trim = "", "", " and (" + whe + ")")

        whe = ""

        ' Filters the master date column named in MASTDAT, with BETWEEN inclusive at both ends; if
        ' no column is configured, the checkbox has no effect.
        If chkDat.Checked = True And myhashTab("MASTDAT").ToString <> "" Then
            whe = "(" + myhashTab("MASTDAT").ToString.Trim + " between " + AddYh(dat1.Text, 3) + " and "
            whe += AddYh(dat2.Text, 3) + ")"
        End If


        edtForm.Buildwhe = edtForm.Buildwhe + returnStr(whe.Trim = "", "", " and (" + whe + ")")
        whe = ""
        '''''''''''''''''''''''
        If txt1KMMC1.Text <> "" Then
            Dim kmId As Long = 0
            ' A non-numeric ID leaves kmId at 0, so the filter becomes KMID=0 instead of failing.
            Long.TryParse(txt1KMID1.Text.Trim, kmId)
            whe = "(KMID=" + kmId.ToString(System.Globalization.CultureInfo.InvariantCulture) + ")"
        End If
        edtForm.BuildwheDet = edtForm.BuildwheDet + returnStr(whe = "", "", " and (" + whe + ")")
        whe = ""
        '''''''''''''''''''''''
        If txt1KHMC1.Text <> "" Then
            ' Parsed the same way as KMID; the customer match also requires E4 to equal the Tag of
            ' txt1KHBH1, with a null E4 treated as empty.
            Dim khId As Long = 0
            Long.TryParse(txt1KHID1.Text.Trim, khId)
            whe = "(KHID=" + khId.ToString(System.Globalization.CultureInfo.InvariantCulture) + ") and isnull(E4,'')=" + AddYh(readValue(txt1KHBH1.Tag, ""), 3)
        End If
        edtForm.BuildwheDet = edtForm.BuildwheDet + returnStr(whe = "", "", " and (" + whe + ")")
        whe = ""
        '''''''''''''''''''''''
        If cmbFH.Text <> "" And txtFHE.Text <> "" Then
            Dim fhAmount As Decimal
            ' The operator must exactly match an item of cmbFH and the amount must parse in
            ' invariant culture, or no amount filter is added; for example, ">=" and "100" give
            ' "(DFE>=100)" on the reimbursement layout and "(JFE>=100)" otherwise.
            If cmbFH.FindStringExact(cmbFH.Text) >= 0 AndAlso _
               Decimal.TryParse(txtFHE.Text.Trim, System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.InvariantCulture, fhAmount) Then
                whe = "(" & IIf(myhashTab("BH") = "250021", "DFE", "JFE") & cmbFH.Items(cmbFH.FindStringExact(cmbFH.Text)).ToString() & fhAmount.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
            End If
        End If
        edtForm.BuildwheDet = edtForm.BuildwheDet + returnStr(whe = "", "", " and (" + whe + ")")
        whe = ""
        '''''''''''''''''''''''
#End Region

        edtForm.Buildord = myhashTab("ORDERPX")
        grdEdit1 = dgvMain
        adtEdit1 = adtMX1
        selZD1 = "*"

        picSign1 = picSH
        picSign2 = picFH
        picSign3 = picGZ

        edtForm.prtdetTab1 = "D1"


        ' The base initialisation runs last, after every filter and binding above has been
        ' assigned.
        MyBase.oInitData()
        Return True
    End Function
    Friend Overrides Function oDelData() As Boolean

        ' Deletion adds no logic of its own here.
        Return MyBase.oDelData()

    End Function
    Friend Overrides Function oSavData() As Boolean
        Dim mrow As DataRow


        ' A voucher with no detail rows is refused before any row is touched.
        If dgvMain.Rows.Count <= 0 Then
            MsgBox(readValue("无报销内容：需要将报销明细内容新增到表格中！", ShowTyp), MsgBoxStyle.OkOnly, readValue("提醒", ShowTyp))
            Return False
        End If

        If cmbJSFS.Text.Trim = "需要还款结算" And txtEMPNAM.Text.Trim = "" Then
            MsgBox(readValue("设置为[需要还款结算]的报销单必须指定报销人！", ShowTyp), MsgBoxStyle.OkOnly, readValue("提醒", ShowTyp))
            Return False
        End If

        ' Rows.Find searches the master table's primary key by system number; newItm is True when
        ' a row is found, that is, when an existing voucher is being edited.
        mrow = edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Rows.Find(lbSysbh.Text.Trim)
        Dim newItm As Boolean = Not (mrow Is Nothing)
        '判断单号是否被占用
        If Not newItm Then
            ' Only for a row not yet in the table: the database is asked whether the typed voucher
            ' number is taken. If it is and AUTOBH is "1", a new number goes into txtBH (the
            ' StrbhControl), which PZBH below picks up; otherwise the save is refused.
            Dim emptyBH As String = readValue(getFieldValue(myhashTab("MASTTAB").ToString.Trim, myhashTab("MASTKEYSTR").ToString.Trim, " where " + myhashTab("MASTKEYSTR").ToString.Trim + "=N" + AddYh(edtForm.StrbhControl.Text.Trim, 3)), "")
            If emptyBH.Trim <> "" Then
                If myhashTab("AUTOBH") = "1" Then
                    edtForm.StrbhControl.Text = edtForm.GetNewNO(6)
                Else
                    MsgBox(readValue("此编号现在已被占用，请手动将编号上调之后再保存！", ShowTyp), MsgBoxStyle.OkOnly, readValue("提醒", ShowTyp))
                    Return False
                End If
            End If
            mrow = edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).NewRow()
        Else
            mrow.BeginEdit()
        End If
        mrow("SYSBH") = lbSysbh.Text.Trim
        mrow("PZBH") = txtBH.Text.Trim
        mrow("PZZ") = cmbPZZ.Text.Trim

        ' Blank numeric fields are stored as "0"; JSBH and EXP01 follow the same rule.
        mrow("FJS") = IIf(txtFJS.Text = "", "0", txtFJS.Text)
        mrow("PZXH") = IIf(txtPZXH.Text = "", "0", txtPZXH.Text)

        mrow("PZRQ") = txtPZRQ.Text.Trim
        mrow("YWRQ") = txtYWRQ.Text.Trim
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        mrow("YER") = txtYER.Text
        mrow("YUE") = txtYUE.Text
        mrow("MONQJ") = txtMONQJ.Text
        mrow("YERS") = txtYERS.Text
        mrow("YUES") = txtYUES.Text

        mrow("CKXX") = txtCKXX.Text.Trim

        mrow("CRTGH") = TextBox38.Text.Trim
        mrow("CRTNAM") = TextBox37.Text.Trim
        mrow("CRTDAT") = TextBox36.Text.Trim



        mrow("SHGH") = txtSHGH.Text
        mrow("SHNAM") = txtSHNAM.Text
        mrow("SHDAT") = txtSHDAT.Text

        mrow("FHGH") = txtFHGH.Text
        mrow("FHNAM") = txtFHNAM.Text
        mrow("FHDAT") = txtFHDAT.Text

        mrow("GZGH") = txtGZGH.Text.Trim
        mrow("GZNAM") = txtGZNAM.Text.Trim
        mrow("GZDAT") = txtGZDAT.Text.Trim

        mrow("EMPNO") = txtEMPNO.Text.Trim
        mrow("EMPNAM") = txtEMPNAM.Text.Trim

        mrow("JSBH") = IIf(txtJSBH.Text.Trim = "", "0", txtJSBH.Text.Trim)

        mrow("JSFS") = cmbJSFS.Text.Trim

        ' MEMO is overwritten with an empty string on every save.
        mrow("MEMO") = ""
        mrow("EXP01") = IIf(txtEXP01.Text.Trim = "", "0", txtEXP01.Text.Trim)

        ' New rows are added to the table, while existing rows close their edit before the adapter
        ' writes the changes.
        If Not newItm Then
            edtForm.Mainds.Tables.Item(myhashTab("MASTTAB")).Rows.Add(mrow)
        Else
            mrow.EndEdit()
        End If

        '更新主数据表
        edtForm.MainAdpt.Update(edtForm.Mainds, myhashTab("MASTTAB"))
        ' AcceptChanges after Update marks the rows as unchanged, so the next save does not send
        ' them again.
        edtForm.Mainds.Tables.Item(myhashTab("MASTTAB")).AcceptChanges()
        Return MyBase.oSavData
    End Function

    ''' <summary>
    ''' Double-clicking either employee box or clicking btnXbxr opens the same picker.
    ''' </summary>
    Private Sub txtEMPNO_DoubleClick(sender As Object, e As EventArgs) Handles txtEMPNO.DoubleClick, btnXbxr.Click, txtEMPNAM.DoubleClick
        Dim whe As String = readValue(getFieldValue("tbcwparam", "valstr", " where namstr='ysbxdgl'"))
        ' When parameter ysbxdgl is "1" and pubEmpTrant is not "1", the list is narrowed by
        ' PwdValidDays plus whatever condition pubDepId carries; otherwise no extra condition is
        ' added.
        whe = IIf(whe = "1" And pubEmpTrant <> "1", " AND (ISNULL(PwdValidDays,0)=0" + pubDepId + ")", "")

        Dim frm As New ufrmShowtip
        With frm
            .thisCheck = False
            .thisImport = True
            .thisCondition = True
            .thisFilter = ""
            ' Lists in-service employees, excluding the away department, SYS01, SYS02 and anyone
            ' with an HSTYP 'A' account in vTBYSMONEYYE; each row carries the first account type
            ' and the summed DAT11234 as the loan amount.
            .thisSql("員工編號 工号,部門 部门,員工姓名 姓名,籍貫 籍贯,職務 职务,DEPT 所属部门," + _
                        "isnull((SELECT TOP 1 HSTYPNAM FROM vTBYSMONEYYE WHERE EMPID=employees.SYSBH),N'') 账户类别" + _
                        ",isnull((SELECT SUM(ISNULL(DAT11234,0)) FROM vTBYSMONEYYE WHERE EMPID=EMPLOYEES.SYSBH),0) 借款金额,SYSBH" _
                       , "(部門<>N'away') AND (zzzt=N'在职') AND (員工編號<>'SYS01') AND (員工編號<>'SYS02') AND (SYSBH NOT IN (SELECT EMPID FROM VTBYSMONEYYE WHERE HSTYP='A')) " + whe _
                       , " ORDER BY 員工姓名") _
                       = "EMPLOYEES"
            .Tag = Me.Tag
        End With
        ' Cleared so that only rows picked in this dialog are read back.
        pubTempHash2.Clear()
        frm.ShowDialog()

        ' The fields are reset before the selection is read, so closing the dialog without a pick
        ' clears any previous claimant.
        txtEXP01.Text = "0"
        txtEMPNO.Text = ""
        txtEMPNAM.Text = ""
        txtJSBH.Text = "0"
        cmbJSFS.SelectedIndex = 0

        Dim mxRow As DataGridViewRow
        ' pubTempHash2 is read from index 1; if several rows are picked, the last one wins.
        For i As Integer = 1 To pubTempHash2.Count
            mxRow = pubTempHash2.Item(i)
            txtEMPNO.Text = mxRow.Cells("工号").Value.ToString
            txtEMPNAM.Text = mxRow.Cells("姓名").Value.ToString
            txtJSBH.Text = IIf(readValue(mxRow.Cells("借款金额").Value) = "", "0", readValue(mxRow.Cells("借款金额").Value).ToString)
            txtEXP01.Text = mxRow.Cells("SYSBH").Value.ToString
            txtEXP01.Text = IIf(txtEXP01.Text = "", "0", txtEXP01.Text)
            ' A cashier petty-cash account forces index 0 and locks the combo, any other account
            ' type selects index 1, and no account selects index 0 and leaves it editable.
            If mxRow.Cells("账户类别").Value.ToString = "出纳备用金账户" Then
                cmbJSFS.SelectedIndex = 0
                cmbJSFS.Enabled = False
            ElseIf mxRow.Cells("账户类别").Value.ToString <> "" Then
                cmbJSFS.SelectedIndex = 1
                cmbJSFS.Enabled = True
            ElseIf mxRow.Cells("账户类别").Value.ToString = "" Then
                cmbJSFS.SelectedIndex = 0
                cmbJSFS.Enabled = True
            End If

        Next
        frm.Dispose()
    End Sub

    Private Sub txtEmpno_KeyDown(sender As Object, e As KeyEventArgs) Handles txtEMPNO.KeyDown
        ' Enter (key code 13) opens the same picker as a double-click.
        If e.KeyCode = 13 Then txtEMPNO_DoubleClick(sender, e)
    End Sub
End Class
