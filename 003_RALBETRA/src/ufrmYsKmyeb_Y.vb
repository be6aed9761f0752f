' A budget expense report form filters, loads and totals a hierarchical set of budget rows.
' oInitData builds the select list, WHERE and ORDER BY text from the search box, the period and
' month pickers, the amount filter and the level limit. tvData_AfterSelect uses that text to build
' and run the adapter query. addCount then appends a summary row to the loaded table. The Load
' handler fills two parallel period combos whose matching indexes tie each display value to its
' code in cmbFZHS1, and the checkbox and combo handlers decide which numeric pickers oInitData
' reads.
Imports Microsoft.Reporting.Winforms
Imports SqlOleDb
Imports System.Drawing.Image
Imports JalsaVio.sysUtils
Public Class ufrmYsKmyeb_Y
    Dim strDefsel As String

    Friend Overrides Function oInitData() As Boolean
        '费用报表;
        edtForm.FormKind = 1
        edtForm.MultiChkBox = False
        edtForm.PrintRepName = "repBxallb"
        edtForm.MainAdpt = adtMain
        edtForm.Mainds = DsMain
        ' DATH and DATT give DAT31 as a percentage of DAT32 and of DAT33, rounded to two places.
        ' For example, DAT31=50 and DAT32=200 give about 25 followed by '%'. A null or zero
        ' denominator gives just '%'.
        edtForm.Mainsel = "*,(case when isnull(dat32,0)>0 then convert( varchar,round(100*isnull(dat31,0)/isnull(dat32,0),2) )+'%' else '%' end) DATH,"
        edtForm.Mainsel = edtForm.Mainsel & "(case when isnull(dat33,0)>0 then convert( varchar,round(100*isnull(dat31,0)/isnull(dat33,0),2) )+'%' else '%' end) DATT "
        Dim strExec As String = ""

        edtForm.Buildwhe = "(1=1)"
        '初始化sql语句的where子句;

        If TextBox1.Text.Trim <> "" Then
            ' Each of ZD1..ZD5 that names a field adds " or (field like N…)" with the search text
            ' wrapped in % on both sides; blank entries add nothing.
            strExec = strExec & _
                returnStr(myhashTab("ZD1").ToString.Trim <> "", " or (" & myhashTab("ZD1").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            strExec = strExec & _
                returnStr(myhashTab("ZD2").ToString.Trim <> "", " or (" & myhashTab("ZD2").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            strExec = strExec & _
                returnStr(myhashTab("ZD3").ToString.Trim <> "", " or (" & myhashTab("ZD3").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            strExec = strExec & _
                returnStr(myhashTab("ZD4").ToString.Trim <> "", " or (" & myhashTab("ZD4").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            strExec = strExec & _
                returnStr(myhashTab("ZD5").ToString.Trim <> "", " or (" & myhashTab("ZD5").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            If strExec.Trim <> "" Then
                ' Drops the leading " or" (three characters) so the joined conditions start at the
                ' first "(".
                strExec = strExec.Substring(3, strExec.Length - 3)
            End If
        End If
        edtForm.Buildwhe = edtForm.Buildwhe & returnStr(strExec.Trim = "", "", " and (" & strExec & ")")

        strExec = ""
        '时段查询处理;
        Dim strBd1, strBd2 As String
        ' For code "Y" the month is padded to two digits (3 becomes "03"); for "J" the number is
        ' used as is; with the picker hidden nothing is added.
        strBd1 = IIf(cmbFZHS1.Text = "Y" And Num1.Visible, IIf(Num1.Value.ToString.Length = 2, Num1.Value.ToString, "0" & Num1.Value.ToString), "")
        strBd1 = IIf(cmbFZHS1.Text = "J" And Num1.Visible, Num1.Value.ToString, strBd1)
        ' The period bound is the year picker's text followed by that suffix, with spaces removed.
        ' For example, with "Y" and month 3 it becomes the year text followed by "03".
        strBd1 = dat1.Text & IIf(Num1.Visible, strBd1, "")
        strBd1 = strBd1.Replace(" ", "")
        strBd2 = IIf(cmbFZHS1.Text = "Y" And Num2.Visible, IIf(Num2.Value.ToString.Length = 2, Num2.Value.ToString, "0" & Num2.Value.ToString), "")
        strBd2 = IIf(cmbFZHS1.Text = "J" And Num2.Visible, Num2.Value.ToString, strBd2)
        strBd2 = dat2.Text & IIf(Num2.Visible, strBd2, "")
        strBd2 = strBd2.Replace(" ", "")
        ' The period filter applies only when the date box is checked, MASTDAT names a field and a
        ' period code is chosen; it also restricts HSWB to that code.
        If chkDat.Checked And myhashTab("MASTDAT").ToString <> "" And cmbFZHS1.Text <> "" Then
            strExec = "(" & myhashTab("MASTDAT").ToString.Trim & " between " & AddYh(strBd1, 3) & " and " & AddYh(strBd2, 3) & ")" & _
                IIf(cmbFZHS1.Text = "", "", " and (HSWB=" & AddYh(cmbFZHS1.Text, 3) & ")")
        End If
        edtForm.Buildwhe = edtForm.Buildwhe & returnStr(strExec.Trim = "", "", " and (" & strExec & ")")
        ' Month-range bounds use the same two-digit padding, read only when the month pickers are
        ' visible, which chkM_Click ties to chkM.
        If chkM.Checked And Num3.Visible Then
            strBd1 = IIf(Num3.Value.ToString.Length = 2, Num3.Value.ToString, "0" & Num3.Value.ToString)
        Else
            strBd1 = ""
        End If
        If chkM.Checked And Num4.Visible Then
            strBd2 = IIf(Num4.Value.ToString.Length = 2, Num4.Value.ToString, "0" & Num4.Value.ToString)
        Else
            strBd2 = ""
        End If
        strBd1 = datM1.Text & strBd1
        strBd2 = datM2.Text & strBd2
        strBd1 = strBd1.Replace(" ", "")
        strBd2 = strBd2.Replace(" ", "")
        If chkM.Checked Then
            strExec = "(YER between " & AddYh(strBd1, 3) & " and " & AddYh(strBd2, 3) & ")"
        End If
        edtForm.Buildwhe = edtForm.Buildwhe & returnStr(strExec.Trim = "", "", " and (" & strExec & ")")
        '金额
        strExec = IIf(cmbBB.Text = "" Or txtBWB.Text = "", "", "(isnull(DAT31,0)" & cmbBB.Text & Val(txtBWB.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ")")
        edtForm.Buildwhe = edtForm.Buildwhe & returnStr(strExec.Trim = "", "", " and (" & strExec & ")")

        ' A LevelLimit of 0 means no limit. For example, 2 keeps rows whose tmp5 is null, 0 or 1,
        ' because tmp5+1 must be at most 2.
        strExec = IIf(LevelLimit.Value = 0, "", "(isnull(tmp5,0)+1)<=" & LevelLimit.Text)
        edtForm.Buildwhe = edtForm.Buildwhe & returnStr(strExec.Trim = "", "", " and (" & strExec & ")")


        '初始化sql语句的Order By子句;
        edtForm.Buildord = myhashTab("ORDERPX")
        Return True
    End Function
    Friend Overrides Function oRefresh() As Boolean
        ' Refresh re-runs the Load handler, which resets the date pickers and reloads both period
        ' combos.
        ufrmYsKmyeb_Y_Load(Nothing, Nothing)
        Return True
    End Function
    Friend Overrides Function oPrtData(Optional ByVal intStart As Integer = 10) As Boolean
        edtForm.repNam1 = "repBxallb"
        edtForm.repfileNam1 = readValue("费用报销分级汇总表", ShowTyp)
        ' The base print routine is always called with 10, whatever intStart is passed. The report
        ' name falls back to "repYsall" when it is blank.
        MyBase.oPrtData(10)
        edtForm.PrintRepName = IIf(edtForm.PrintRepName.Trim = "", "repYsall", edtForm.PrintRepName.Trim)
        pubStrTmp3 = "" '保存附加过滤条件字符串;
        ' prtp1 to prtp3 carry the company name from tbsystyp, the current employee name and the
        ' "受控" label.
        pubShareHash("prtp1") = readValue(getFieldValue("tbsystyp", "val", " where kind=N'公司名称'"), ShowTyp)
        pubShareHash("prtp2") = pubEmpNam
        pubShareHash("prtp3") = readValue("受控", ShowTyp)
        Return True
    End Function
    Friend Overrides Function oDelData() As Boolean
        ' Always returns False without touching any data.
        Return False
    End Function
    Friend Overrides Function oSavData() As Boolean
        '保存前,对Mainds的tbsctyp进行保存操作;

        If edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Rows.Count > 0 Then
            edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).GetChanges()
            ' With ContinueUpdateOnError off, the adapter stops at the first row that fails to
            ' save instead of skipping it.
            edtForm.MainAdpt.ContinueUpdateOnError = False
            edtForm.MainAdpt.Update(edtForm.Mainds, myhashTab("MASTTAB").ToString.Trim)
        End If
        '计算借贷余额合计;
        txtJFHJ.Text = readValue(DsMain.Tables(myhashTab("MASTTAB").ToString).Compute("sum(DAT02)", "JDBH=0 and PSYSBH=0"), "")
        txtDFHJ.Text = readValue(DsMain.Tables(myhashTab("MASTTAB").ToString).Compute("sum(DAT02)", "JDBH=1 and PSYSBH=0"), "")
        Return True
    End Function

    Private Sub dgvView_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvView.CellValueChanged
        Try
        Catch ex As Exception
            dgvView.CancelEdit()
        End Try
    End Sub

    Private Sub ufrmYsKmyeb_Y_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' TYPBH and TYPNAM are registered on the grid's MergeColumnNames list before any other
        ' setup.
        dgvView.MergeColumnNames.Add("TYPBH")
        dgvView.MergeColumnNames.Add("TYPNAM")
        ' From here on, errors are ignored, so a missing table or column does not stop the form
        ' from showing.
        On Error Resume Next
        dgvView.DefaultCellStyle.ForeColor = Color.Black
        txtJFHJ.Text = readValue(DsMain.Tables(myhashTab("MASTTAB").ToString()).Compute("sum(DAT02)", "JDBH=0 and PSYSBH=0"), "")
        txtDFHJ.Text = readValue(DsMain.Tables(myhashTab("MASTTAB").ToString()).Compute("sum(DAT02)", "JDBH=1 and PSYSBH=0"), "")
        '隐藏;
        lbSYSBH.Visible = False
        Button1.Enabled = False
        btnAdd.Enabled = False
        Button2.Enabled = False
        chkDat.Enabled = False

        chkHide.Visible = False
        tvData.Visible = False
        tvData.SendToBack()

        ' Appends the summary row to the data loaded before the form was shown.
        addCount()
    End Sub

    Private Sub ufrmYsKmyeb_Y_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' dat1 starts on the first day of the current month and dat2 on today.
        dat1.Value = Date.Today.AddDays(-Today.Day + 1)
        dat2.Value = Date.Today
        dat1.CustomFormat = "yyyy"
        dat2.CustomFormat = "yyyy"
        datM1.CustomFormat = "yyyy"
        datM2.CustomFormat = "yyyy"
        dgvView.isMergeModel = True
        cmbFZHS.Items.Clear()
        cmbFZHS1.Items.Clear()
        ' VAL goes to cmbFZHS and MEMO to cmbFZHS1 in the same loop, so equal indexes match.
        ' cmbFZHS_SelectedIndexChanged relies on this to read the period code.
        ExecSQL("select VAL,MEMO from tbsystyp where kind=N'预算账期'", True, pubRead1, True, pubComm1)
        While pubRead1.Read
            cmbFZHS.Items.Add(readValue(pubRead1.GetValue(0), ShowTyp))
            cmbFZHS1.Items.Add(readValue(pubRead1.GetValue(1), ShowTyp))
        End While
        ' A blank entry is appended to both combos at the same index, so choosing it clears the
        ' period code.
        cmbFZHS1.Items.Add(readValue("", ShowTyp))
        cmbFZHS.Items.Add(readValue("", ShowTyp))
    End Sub

    Private Sub addCount()
        ' An empty table gets no summary row.
        If edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString()).Rows.Count <= 0 Then
            Return
        End If
        On Error Resume Next
        ' The summary row has PSYSBH 0 and SHJG 0, so the grid formatter leaves it editable and it
        ' counts as a top-level row.
        Dim newRow As DataRow = edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).NewRow()
        newRow("YER") = ""
        newRow("TYPID") = "0"
        newRow("TYPBH") = ""
        newRow("TYPNAM") = "∑"
        newRow("SYSBH") = "0"
        newRow("PSYSBH") = "0"
        newRow("KMBH") = ""
        newRow("KMMC") = "合计:"
        newRow("JDBH") = 0
        newRow("SHJG") = 0
        ' If the whole column sums to empty, "0" is stored. Otherwise the sum covers top-level
        ' rows plus child rows exactly at the level limit, because "and" binds tighter than "or".
        ' For example, with LevelLimit 2, a child with tmp5=1 counts and a child with tmp5=0 does
        ' not.
        newRow("DAT31") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT31)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT31)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))
        newRow("DAT32") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT32)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT32)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))
        newRow("DAT33") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT33)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT33)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))
        edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Rows.Add(newRow)
        ' AcceptChanges marks the row Unchanged, so the adapter Update in oSavData does not insert
        ' it into the database.
        newRow.AcceptChanges()
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' Appends the summary row for the rows currently in the table.
        addCount()
    End Sub

    Private Sub btnAdvance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvance.Click
        addCount()
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            addCount()
        End If
    End Sub

    Private Sub dgvHint_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvView.CellFormatting
        ' Formatting is skipped while the grid holds fewer than two rows.
        If dgvView.Rows.Count < 2 Then
            Exit Sub
        End If
        If Not dgvView.Rows(e.RowIndex).Cells("SHJG") Is Nothing And Not dgvView.Rows(e.RowIndex).Cells("PSYSBH") Is Nothing Then
            ' Child rows (PSYSBH>0) are shaded khaki and locked; top-level rows are locked only
            ' when SHJG is true.
            If dgvView.Rows(e.RowIndex).Cells("PSYSBH").Value > 0 Then
                e.CellStyle.BackColor = Color.Khaki
                dgvView.Rows(e.RowIndex).ReadOnly = True
            Else
                If CBool(dgvView.Rows(e.RowIndex).Cells("SHJG").Value) Then
                    dgvView.Rows(e.RowIndex).ReadOnly = True
                End If
            End If
        End If
    End Sub

    Private Sub chkHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHide.Click
        tvData.Visible = chkHide.Checked
    End Sub

    Private Sub tvData_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvData.AfterSelect
        If tvData.SelectedNode Is Nothing Then
            Return
        End If
        Dim myLevel, myCount As Integer
        Dim whestr As String
        ' A leaf node gives level 0; a node with children gives the level distance to its last
        ' child. Only results up to 1 continue to the query.
        myCount = tvData.SelectedNode.GetNodeCount(True)
        If myCount <= 0 Then
            myLevel = 0
        Else
            If tvData.SelectedNode.LastNode IsNot Nothing Then
                myLevel = tvData.SelectedNode.LastNode.Level - tvData.SelectedNode.Level
            Else
                myLevel = 2
            End If
        End If
        If myLevel > 1 Then
            Return
        End If
        whestr = ParseBH(tvData.SelectedNode.Tag, True) '保存查询字符串;

        ' ParseBH's text is joined straight after "typid=0" and "preid=0", so it must continue
        ' those conditions.
        whestr = "( (typid=0" & whestr & ") or (typid in ( select sysid from tbyskind where preid=0" & whestr & ")) )"

        '点击查询方框触发的查询事件;
        If oInitData() = False Then
            Return
        End If
        pubStrTmp2 = " where " & whestr
        pubStrTmp1 = "select " & returnStr(edtForm.Mainsel.Trim = "", _
                                     "*", edtForm.Mainsel.Trim) & " from " & myhashTab("MGRDTAB")
        pubStrTmp2 = pubStrTmp2 & returnStr(edtForm.Limitwhe = "", "", " and " & edtForm.Limitwhe)
        pubStrTmp2 = pubStrTmp2 & returnStr(edtForm.Buildwhe.ToString.Trim = "", _
                                     "", " and (" & edtForm.Buildwhe.ToString.Trim & ")")
        ' The final query selects from MGRDTAB the rows whose MASTKEY (or sysbh when MASTKEY is
        ' blank) is among the CODENAM values in SEARCHTABNAM. Those values pass the tree, Limitwhe
        ' and Buildwhe filters. pubStrTmp1 and pubStrTmp2 are shared and overwritten here.
        pubStrTmp2 = IIf(myhashTab("MASTKEY").ToString.Trim <> "", _
         " where (1=1) and " & myhashTab("MASTKEY").ToString.Trim, _
         " where (1=1) and " & IIf(myhashTab("MASTKEY").ToString.Trim = "", "sysbh", myhashTab("MASTKEY").ToString.Trim)) & _
                     " in (select " & myhashTab("CODENAM") & " from " & myhashTab("SEARCHTABNAM") & pubStrTmp2 & ")"
        edtForm.MainAdpt.SelectCommand.CommandText = pubStrTmp1 & pubStrTmp2 & edtForm.Buildord
        edtForm.Mainds.Tables(myhashTab("MASTTAB")).Clear()
        ' Tables flagged ISBILL "T" are cleared but not refilled and get no summary row.
        If myhashTab("ISBILL") <> "T" Then
            edtForm.MainAdpt.Fill(edtForm.Mainds, myhashTab("MASTTAB"))
            addCount()
        End If

        If chkFormat.Checked Then
            dgvView.AutoResizeRows()
            dgvView.AutoResizeColumns()
        End If
    End Sub

    Private Sub cmbFZHS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFZHS.SelectedIndexChanged
        ' cmbFZHS1 mirrors the visible combo's index, so its text is the code matching the chosen
        ' VAL.
        cmbFZHS1.SelectedIndex = cmbFZHS.SelectedIndex
        ' Code "J" allows 1 to 4, "Y" allows 1 to 12, and anything else hides the numeric pickers.
        If cmbFZHS1.Text = "J" Then
            Num1.Maximum = 4
            Num2.Maximum = 4
        ElseIf cmbFZHS1.Text = "Y" Then
            Num1.Maximum = 12
            Num2.Maximum = 12
        Else
            Num1.Maximum = 1
            Num2.Maximum = 1
        End If
        Num1.Visible = (Num1.Maximum > 1)
        Num2.Visible = (Num2.Maximum > 1)
        If Not chkDat.Checked Then
            chkDat.Checked = True
            dat1.Enabled = chkDat.Checked
            dat2.Enabled = chkDat.Checked
            ' Setting Checked in code does not raise Click, so the handler is called directly to
            ' apply the same limits.
            chkDat_Click(chkDat, e)
        End If
    End Sub

    Private Sub chkDat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDat.Click
        Num1.Enabled = chkDat.Checked
        Num2.Enabled = chkDat.Checked
        ' An unchecked date box forces a maximum of 1, which hides the pickers and keeps oInitData
        ' from reading them.
        If Not chkDat.Checked Then
            Num1.Maximum = 1
            Num2.Maximum = 1
        ElseIf cmbFZHS1.Text = "J" Then
            Num1.Maximum = 4
            Num2.Maximum = 4
        ElseIf cmbFZHS1.Text = "Y" Then
            Num1.Maximum = 12
            Num2.Maximum = 12
        Else
            Num1.Maximum = 1
            Num2.Maximum = 1
        End If
        Num1.Visible = (Num1.Maximum > 1)
        Num2.Visible = (Num2.Maximum > 1)
    End Sub


    Private Sub chkM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkM.Click
        datM1.Visible = chkM.Checked
        datM2.Visible = chkM.Checked
        Num3.Visible = chkM.Checked
        Num4.Visible = chkM.Checked
        Num3.Enabled = chkM.Checked
        Num4.Enabled = chkM.Checked
        lbtoM.Visible = chkM.Checked
    End Sub

    Private Sub txtBWB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBWB.KeyPress
        ' Allows only digits, backspace, one "." and one "-"; a second "." or "-" is dropped,
        ' while a first "-" is accepted at any position.
        If e.KeyChar.ToString.Trim = "." And CType(sender, TextBox).Text.IndexOf(".") >= 0 Then
            e.Handled = True
        ElseIf e.KeyChar.ToString.Trim = "-" And CType(sender, TextBox).Text.IndexOf("-") >= 0 Then
            e.Handled = True
        Else
            '只允许数字和小数点 
            If IsNumeric(e.KeyChar) Or e.KeyChar.ToString.Trim = "." Or e.KeyChar = vbBack Or e.KeyChar.ToString.Trim = "-" Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub

End Class
