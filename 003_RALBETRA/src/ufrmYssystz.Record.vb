Imports SqlOleDb
Imports JalsaVio
Imports JalsaVio.sysUtils

Partial Public Class ufrmYssystz
    Inherits ufrmMore

    ''' <summary>
    ''' Sets up the grids and labels once the form is first shown; the switch between the
    ''' reimbursement wording and the budget-adjustment wording rests on the configured BH value.
    ''' </summary>
    Private Sub ufrmYssystz_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Calls the base class version directly, not the override below, so none of the settings
        ' made in this class's oInitData apply here.
        Call MyBase.oInitData()
        ' Copies each payment-method choice as text into the JSFS combo column of both the main
        ' grid and the detail grid, so cells in both offer the same list as cmb1JSFS.
        For i As Integer = 0 To cmb1JSFS.Items.Count - 1
            DirectCast(dgvMain.Columns("JSFS"), DataGridViewComboBoxColumn).Items.Add(cmb1JSFS.Items(i).ToString)
            DirectCast(rmvDetail.Columns("JSFS"), DataGridViewComboBoxColumn).Items.Add(cmb1JSFS.Items(i).ToString)
        Next
        pnlIns.Visible = False
        ' A BH of "250021" picks the reimbursement wording; any other value picks the adjustment
        ' wording.
        lbBXRQ.Text = IIf(myhashTab("BH") = "250021", "报销日期", "调整日期")
        lbTitle.Text = IIf(myhashTab("BH") = "250021", "费用报销单", "预算调整")
        lbBXR.Text = IIf(myhashTab("BH") = "250021", "报 销 人*", "经 办 人*")
        lbBXJE.Text = IIf(myhashTab("BH") = "250021", "报销金额", "调整差额")
        lbJE.Text = IIf(myhashTab("BH") = "250021", "报销金额", "调整金额")
        ' The IIf gives "T" only for "250021", so lbJFE and txtJFE show for every other value,
        ' while lbDFE and txtXX show only for "250021".
        lbJFE.Visible = IIf(myhashTab("BH") = "250021", "T", "F") = "F"
        txtJFE.Visible = IIf(myhashTab("BH") = "250021", "T", "F") = "F"
        lbDFE.Visible = IIf(myhashTab("BH") = "250021", "T", "F") = "T"
        txtXX.Visible = IIf(myhashTab("BH") = "250021", "T", "F") = "T"
        ' The list is cleared first so no merge column is left over; only "250021" merges the
        ' repeated PZBH and PZRQ cells.
        rmvDetail.MergeColumnNames.Clear()
        If myhashTab("BH") = "250021" Then
            rmvDetail.MergeColumnNames.Add("PZBH")
            rmvDetail.MergeColumnNames.Add("PZRQ")
        End If
        cmb1ZY.DropDownStyle = ComboBoxStyle.DropDownList
        lbJFE.Text = readValue("金额合计", ShowTyp)
        pnlDet.SendToBack()
        chkYue.BringToFront()
        Call pnlToolBar.SendToBack()
    End Sub

    ''' <summary>
    ''' Builds the master filter in Buildwhe and the detail filter in BuildwheDet. Each starts as
    ''' "(1=1)", so every later clause can be appended with " and ".
    ''' </summary>
    Friend Overrides Function oInitData() As Boolean
        Dim strwhe As String = ""
        edtForm.FormKind = 3
        ' Binds the status, name, date and number boxes of the three approval stages.
        edtForm.HJ1_Stat = txtSHZT
        edtForm.HJ1_User = txtSHNAM
        edtForm.HJ1_Date = txtSHDAT
        edtForm.HJ1_GH = txtSHGH
        edtForm.HJ2_Stat = txtFHZT
        edtForm.HJ2_User = txtFHNAM
        edtForm.HJ2_Date = txtFHDAT
        edtForm.HJ2_GH = txtFHGH
        edtForm.HJ3_Stat = txtGZZT
        edtForm.HJ3_User = txtGZNAM
        edtForm.HJ3_Date = txtGZDAT
        edtForm.HJ3_GH = txtGZGH
        edtForm.MultiChkBox = False
        edtForm.StrbhControl = txtBH
        edtForm.EditContain1 = TabPage2
        edtForm.EditContain2 = pnlDettop
        edtForm.EditContain3 = pnlDetbottom
        edtForm.PrintRepName = IIf(myhashTab("BH") = "250021", "repYsbxd", "repYstzd")
        edtForm.MainAdpt = adtMain
        edtForm.Mainds = DsMain
        edtForm.Mainsel = "*"
        edtForm.Buildwhe = "(1=1)"
        edtForm.BuildwheDet = "(1=1)"

        ' The keyword is matched with LIKE against each configured column ZD1 to ZD5, and the
        ' matches are joined with or.
        If TextBox1.Text.Trim <> "" Then
            strwhe += returnStr(myhashTab("ZD1").ToString.Trim <> "", " or (" & myhashTab("ZD1").ToString.Trim & " like N" & AddYh("%" + TextBox1.Text.Trim + "%", 3) & ")", "")
            strwhe += returnStr(myhashTab("ZD2").ToString.Trim <> "", " or (" & myhashTab("ZD2").ToString.Trim & " like N" & AddYh("%" + TextBox1.Text.Trim + "%", 3) & ")", "")
            strwhe += returnStr(myhashTab("ZD3").ToString.Trim <> "", " or (" & myhashTab("ZD3").ToString.Trim & " like N" & AddYh("%" + TextBox1.Text.Trim + "%", 3) & ")", "")
            strwhe += returnStr(myhashTab("ZD4").ToString.Trim <> "", " or (" & myhashTab("ZD4").ToString.Trim & " like N" & AddYh("%" + TextBox1.Text.Trim + "%", 3) & ")", "")
            strwhe += returnStr(myhashTab("ZD5").ToString.Trim <> "", " or (" & myhashTab("ZD5").ToString.Trim & " like N" & AddYh("%" + TextBox1.Text.Trim + "%", 3) & ")", "")

            If strwhe.Trim <> "" Then
                ' Drops the leading " or", so " or (A like N'%x%') or (B like N'%x%')" becomes "
                ' (A like N'%x%') or (B like N'%x%')".
                strwhe = strwhe.Substring(3, strwhe.Length - 3)
            End If
        End If
        edtForm.Buildwhe += returnStr(strwhe.Trim = "", "", " and (" & strwhe & ")")

        strwhe = ""
        ' Applies only when the box is ticked and MASTDAT names a column; BETWEEN includes both
        ' end dates.
        If chkDat.Checked And myhashTab("MASTDAT").ToString <> "" Then
            strwhe = "(" & myhashTab("MASTDAT").ToString.Trim & " between " & AddYh(dat1.Text, 3) & " and "
            strwhe += AddYh(dat2.Text, 3) & ")"
        End If
        edtForm.Buildwhe += returnStr(strwhe.Trim = "", "", " and (" & strwhe & ")")

        strwhe = ""
        ' The "0" prefix lets an empty ID pass IsNumeric. An ID of 12 gives "(KMID=012)", and an
        ' empty ID gives "(KMID=0)".
        If txt1KMMC1.Text <> "" And IsNumeric("0" & txt1KMID1.Text.Trim) Then
            strwhe = "(" + "KMID=0" + txt1KMID1.Text.Trim + ")"
        End If
        edtForm.BuildwheDet += returnStr(strwhe = "", "", " and (" & strwhe & ")")

        strwhe = ""
        If txt1KHMC1.Text <> "" And IsNumeric("0" & txt1KHID1.Text.Trim) Then
            ' The customer clause also requires E4 to equal the value held in txt1KHBH1's Tag,
            ' with a null E4 compared as an empty string.
            strwhe = "(" & "KHID=0" & txt1KHID1.Text.Trim & ") and isnull(E4,'')=" & AddYh(readValue(txt1KHBH1.Tag, ""), 3)
        End If
        edtForm.BuildwheDet += returnStr(strwhe = "", "", " and (" & strwhe & ")")

        strwhe = ""
        ' The typed text must match an item exactly; otherwise the index is -1 and no amount
        ' clause is added.
        Dim fhIndex As Integer = cmbFH.FindStringExact(cmbFH.Text)
        If cmbFH.Text <> "" And fhIndex >= 0 And txtFHE.Text <> "" And IsNumeric(txtFHE.Text.Trim) Then
            ' The item text sits between the column and the amount. With BH "250021", an item ">="
            ' and an amount of 100, this gives "(DFE>=100)"; other BH values test JFE.
            strwhe = "(" & IIf(myhashTab("BH") = "250021", "DFE", "JFE") & cmbFH.Items(fhIndex).ToString & txtFHE.Text.Trim & ")"
        End If
        edtForm.BuildwheDet += returnStr(strwhe = "", "", " and (" & strwhe & ")")

        edtForm.Buildord = myhashTab("ORDERPX")
        grdEdit1 = dgvMain
        adtEdit1 = adtMX1
        selZD1 = "*"
        picSign1 = picSH
        picSign2 = picFH
        picSign3 = picGZ
        edtForm.prtdetTab1 = "D1"
        ' Runs after every setting above, so the base form works with the finished filters and
        ' bindings.
        Call MyBase.oInitData()
        Return True
    End Function

    Friend Overrides Function oDelData() As Boolean
        Return MyBase.oDelData()
    End Function

    Friend Overrides Function oSavData() As Boolean
        Dim iSave As Boolean
        ' Refuses to save a document that has no detail rows.
        If dgvMain.Rows.Count <= 0 Then
            MsgBox(readValue("无调整内容：需要将调整明细内容新增到表格中！", ShowTyp), MsgBoxStyle.OkOnly, readValue("提醒", ShowTyp))
            Return False
        End If
        ' Finds the master row by its system number. A found row is edited in place; otherwise a
        ' new row is built.
        Dim dr1 As DataRow = edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Rows.Find(lbSysbh.Text.Trim)
        iSave = (dr1 IsNot Nothing)
        If Not iSave Then
            ' For a new row, checks whether the number in txtBH is already stored. With AUTOBH
            ' "1", a fresh number is taken; otherwise saving stops so the user can change it.
            Dim spareNum As String = readValue(getFieldValue(myhashTab("MASTTAB").ToString.Trim, myhashTab("MASTKEYSTR").ToString.Trim, " where " & myhashTab("MASTKEYSTR").ToString.Trim & "=N" & AddYh(edtForm.StrbhControl.Text.Trim, 3)), "")
            If spareNum.Trim <> "" Then
                If myhashTab("AUTOBH") = "1" Then
                    edtForm.StrbhControl.Text = edtForm.GetNewNO(6)
                Else
                    MsgBox(readValue("此编号现在已被占用，请手动将编号上调之后再保存！", ShowTyp), MsgBoxStyle.OkOnly, readValue("提醒", ShowTyp))
                    Return False
                End If
            End If
            dr1 = edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).NewRow()
        Else
            dr1.BeginEdit()
        End If
        dr1("SYSBH") = lbSysbh.Text.Trim
        dr1("PZBH") = txtBH.Text.Trim
        dr1("PZZ") = cmbPZZ.Text.Trim
        ' Empty text becomes "0" here and for JSBH and EXP01.
        dr1("FJS") = IIf(txtFJS.Text = "", "0", txtFJS.Text)
        dr1("PZXH") = IIf(txtPZXH.Text = "", "0", txtPZXH.Text)
        dr1("PZRQ") = txtPZRQ.Text.Trim
        dr1("YWRQ") = txtYWRQ.Text.Trim
        dr1("YER") = txtYER.Text
        dr1("YUE") = txtYUE.Text
        dr1("MONQJ") = txtMONQJ.Text
        dr1("YERS") = txtYERS.Text
        dr1("YUES") = txtYUES.Text
        dr1("CKXX") = txtCKXX.Text.Trim
        dr1("CRTGH") = TextBox38.Text.Trim
        dr1("CRTNAM") = TextBox37.Text.Trim
        dr1("CRTDAT") = TextBox36.Text.Trim
        dr1("SHGH") = txtSHGH.Text
        dr1("SHNAM") = txtSHNAM.Text
        dr1("SHDAT") = txtSHDAT.Text
        dr1("FHGH") = txtFHGH.Text
        dr1("FHNAM") = txtFHNAM.Text
        dr1("FHDAT") = txtFHDAT.Text
        dr1("GZGH") = txtGZGH.Text.Trim
        dr1("GZNAM") = txtGZNAM.Text.Trim
        dr1("GZDAT") = txtGZDAT.Text.Trim
        dr1("EMPNO") = txtEMPNO.Text.Trim
        dr1("EMPNAM") = txtEMPNAM.Text.Trim
        dr1("JSBH") = IIf(txtJSBH.Text.Trim = "", "0", txtJSBH.Text.Trim)
        ' JSFS is always stored empty and EXP02 always "0", whatever the form shows.
        dr1("JSFS") = ""
        dr1("EXP01") = IIf(txtEXP01.Text.Trim = "", "0", txtEXP01.Text.Trim)
        dr1("EXP02") = "0"
        dr1("MEMO") = txtMEMO.Text.Trim

        If Not iSave Then
            edtForm.Mainds.Tables(myhashTab("MASTTAB")).Rows.Add(dr1)
        Else
            dr1.EndEdit()
        End If

        ' Writes the master table and clears its row states before the base save runs.
        edtForm.MainAdpt.Update(edtForm.Mainds, myhashTab("MASTTAB"))
        edtForm.Mainds.Tables(myhashTab("MASTTAB")).AcceptChanges()
        iSave = MyBase.oSavData
        Return iSave
    End Function

    ''' <summary>
    ''' Shared by double-clicking either employee box and by the btnXbxr button.
    ''' </summary>
    Private Sub txtEMPNO_DoubleClick(sender As Object, e As System.EventArgs) Handles txtEMPNO.DoubleClick, btnXbxr.Click, txtEMPNAM.DoubleClick
        Dim frm = New ufrmShowtip()
        frm.thisCheck = False
        frm.thisImport = True
        frm.thisCondition = True
        frm.thisFilter = ""
        ' Lists employees still in service, excluding the 'away' department, each with its first
        ' account type from vTBYSMONEYYE or an empty string.
        frm.thisSql("員工編號 工号,部門 部门,員工姓名 姓名,籍貫 籍贯,職務 职务,DEPT 所属部门,isnull((SELECT TOP 1 HSTYPNAM FROM vTBYSMONEYYE WHERE EMPID=employees.SYSBH),N'') 账户类别,SYSBH", _
                    "(部門<>N'away') and (zzzt=N'在职') ", _
                    "order by 員工姓名") = "employees"
        frm.Tag = Tag
        ' Cleared before the dialog, so only rows picked in this dialog are read afterwards.
        pubTempHash2.Clear()
        frm.ShowDialog()

        ' The fields are blanked first, so closing the dialog without a pick leaves them empty and
        ' EXP01 at "0".
        txtEXP01.Text = "0"
        txtEMPNO.Text = ""
        txtEMPNAM.Text = ""
        ' When several rows come back, each overwrites the last, so the final row wins; JSBH is
        ' reset to "0" for any pick.
        For i As Integer = 1 To pubTempHash2.Count
            Dim dgvRow As DataGridViewRow = pubTempHash2(i)
            txtEMPNO.Text = dgvRow.Cells("工号").Value.ToString
            txtEMPNAM.Text = dgvRow.Cells("姓名").Value.ToString
            txtEXP01.Text = dgvRow.Cells("SYSBH").Value.ToString
            txtJSBH.Text = "0"
        Next
        frm.Dispose()
    End Sub

    Private Sub txtEmpno_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtEMPNO.KeyDown
        ' Pressing Enter opens the same employee picker.
        If e.KeyCode = Keys.Return Then
            txtEMPNO_DoubleClick(sender, e)
        End If
    End Sub

End Class
