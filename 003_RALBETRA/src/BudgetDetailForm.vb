Imports JalsaVio

''' <summary>
''' Query form for budget detail records. It fills a temporary summary table and a grid from a
''' subject/payee choice and a period. The lists of periods on offer are rebuilt whenever either
''' choice changes, and the edit, print and save hooks are overridden for the shared form framework
''' `edtForm`.
''' </summary>
Public Class BudgetDetailForm

    Private strDefsel As String

    Friend Overrides Function oInitData() As Boolean
        With edtForm

            ' Sets the framework options for this form. `PrintRepName` is only a starting value,
            ' because `oPrtData` later replaces a blank name.
            .FormKind = 1
            .MultiChkBox = False
            .PrintRepName = "repYsbill"

            .MainAdpt = adtMain
            .Mainds = DsMain
            .Mainsel = "*"
            Dim strKey As String = ""
            .Buildwhe = "(1=1)"

            If TextBox1.Text.Trim <> "" Then
                ' Each of the five optional columns named in `myhashTab` under ZD1..ZD5 adds one "
                ' or (col like N...)" term with the keyword wrapped in %. A column left blank in
                ' the configuration adds nothing, so zero to five terms result.
                strKey += returnStr(myhashTab("ZD1").ToString.Trim <> "", " or (" & myhashTab("ZD1").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
                strKey += returnStr(myhashTab("ZD2").ToString.Trim <> "", " or (" & myhashTab("ZD2").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
                strKey += returnStr(myhashTab("ZD3").ToString.Trim <> "", " or (" & myhashTab("ZD3").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
                strKey += returnStr(myhashTab("ZD4").ToString.Trim <> "", " or (" & myhashTab("ZD4").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
                strKey += returnStr(myhashTab("ZD5").ToString.Trim <> "", " or (" & myhashTab("ZD5").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
                If strKey.Trim <> "" Then
                    strKey = strKey.Substring(3, strKey.Length - 3)
                End If

            End If

            .Buildwhe += returnStr(strKey.Trim = "", "", " and (" & strKey & ")")

            .Buildord = myhashTab("ORDERPX")


        End With

        Try
            Dim strsql As String
            ' Rebuilds `TBYSSYSXMTMP` as a single row. The first `delete` empties the table, then
            ' `top 1` copies one row that matches from the union of the two budget tables. The
            ' union uses fixed literals for ZY, PZRQ, PZNO, SYSBH, JFE and DFE.
            strsql = "delete from TBYSSYSXMTMP;insert into TBYSSYSXMTMP select top 1 * from ("
            strsql += "select isnull(isqmth,0) isqmth,cast(DWRATE as varchar) DWRATE,' ' PZRQ,' '  PZNO,N'期初预算' ZY,0 SYSBH,DAT07N,EXP3,EXP2,KMMC,"
            strsql += "0 JFE,0 DFE,DAT02 YE from tbyssysxm union "
            strsql += "select isnull(isqmth,0) isqmth,cast(DWRATE as varchar) DWRATE,' ' PZRQ,''  PZNO,N'期初预算' ZY,0 SYSBH,DAT07N,EXP3,EXP2,KMMC,"
            ' Each ID is appended after a literal 0. An ID of "15" gives "a.dat07n=015", which is
            ' numerically 15, and the default "0" gives "=00". The period filter uses the raw code
            ' held in `PeriodEndCombo`, not the formatted text in `PeriodStartCombo`.
            strsql += "0 JFE,0 DFE,DAT02 YE from tbyssysxmjz) a where " & IIf(SubjectNameBox.Text = "", "(1=1)", "a.dat07n=0" & txtKMID.Text) & IIf(PayeeNameBox.Text = "", "", " and a.exp3=0" & txtKHID.Text) & " and DWRATE=" & AddYh(PeriodEndCombo.Text.Trim, 3)
            ExecSQL(strsql)
            edtForm.Limitwhe = edtForm.Limitwhe.Replace("@EmpNo", sysUtils.pubEmpNo)
            edtForm.Limitwhe = edtForm.Limitwhe.Replace("@EmpNO", sysUtils.pubEmpNo)
            edtForm.Limitwhe = edtForm.Limitwhe.Replace("@EmpNam", sysUtils.pubEmpNam)
            edtForm.Limitwhe = edtForm.Limitwhe.Replace("@DepNo", sysUtils.pubDepNo)
            edtForm.Limitwhe = edtForm.Limitwhe.Replace("@DepNam", sysUtils.pubDepNam)

            ' Overwrites YE with the sum of YE over the same filtered union. `UNION` removes
            ' identical rows, so a row present in both tables is counted once. The outer `isnull`
            ' gives 0 when nothing matches.
            strsql = "update TBYSSYSXMTMP set ye=isnull((select sum(isnulL(YE,0)) from ("
            strsql += "select isnull(isqmth,0) isqmth,cast(DWRATE as varchar) DWRATE,' ' PZRQ,' '  PZNO,N'期初预算' ZY,0 SYSBH,DAT07N,EXP3,EXP2,KMMC,"
            strsql += "0 JFE,0 DFE,DAT02 YE from tbyssysxm union "
            strsql += "select isnull(isqmth,0) isqmth,cast(DWRATE as varchar) DWRATE,' ' PZRQ,''  PZNO,N'期初预算' ZY,0 SYSBH,DAT07N,EXP3,EXP2,KMMC,"
            strsql += "0 JFE,0 DFE,DAT02 YE from tbyssysxmjz) a where " & IIf(SubjectNameBox.Text = "", "(1=1)", "a.dat07n=0" & txtKMID.Text) & IIf(PayeeNameBox.Text = "", "", " and a.exp3=0" & txtKHID.Text) & " and DWRATE=" & AddYh(PeriodEndCombo.Text.Trim, 3)
            strsql += IIf(edtForm.Limitwhe = "", "", " and " & edtForm.Limitwhe)
            strsql += "),0)"

            ExecSQL(strsql)

            ' When no subject or no payee was chosen, the matching column is set to -2. The
            ' `dat07n=dat07n` / `exp3=exp3` branches leave the column unchanged, so both
            ' statements can always be sent together.
            strsql = "update TBYSSYSXMTMP set " & IIf(SubjectNameBox.Text = "", "dat07n=-2", "dat07n=dat07n")
            strsql += ";update TBYSSYSXMTMP set " & IIf(PayeeNameBox.Text = "", "exp3=-2", "exp3=exp3")
            ExecSQL(strsql)

        Catch ex As Exception
            ' On any failure the temporary table is left empty and the message is shown. The
            ' function still returns True below, so callers such as `tvData_AfterSelect` go on to
            ' query.
            ExecSQL("delete from TBYSSYSXMTMP")
            MsgBox(ex.Message)
        End Try


        Return True

    End Function

    Friend Overrides Function oRefresh() As Boolean

        ' Refresh only repeats the Load settings: both year pickers go back to today and grid
        ' merge mode is re-enabled.
        Call BudgetDetailForm_Load(Nothing, Nothing)

        Return True
    End Function

    ''' <summary>
    ''' The base print routine is always called with 10, whatever `intStart` is. The report file
    ''' name is resolved through `readValue` before that call.
    ''' </summary>
    Friend Overrides Function oPrtData(Optional ByVal intStart As Integer = 10) As Boolean
        edtForm.repNam1 = "repYsbill"
        edtForm.repfileNam1 = readValue("预算科目明细跟踪表", ShowTyp)

        MyBase.oPrtData(10)
        ' Falls back to `repYsall` if the base call left the report name blank.
        edtForm.PrintRepName = IIf(edtForm.PrintRepName.Trim = "", "repYsall", edtForm.PrintRepName.Trim)
        pubStrTmp3 = ""

        ' Values stored in `pubShareHash` under prtp1..prtp3 for the report. The first is the
        ' value of the `tbsystyp` row whose kind matches the given literal.
        pubShareHash("prtp1") = readValue(getFieldValue("tbsystyp", "val", " where kind=N'公司名称'"), ShowTyp)
        pubShareHash("prtp2") = pubEmpNam
        pubShareHash("prtp3") = readValue("受控", ShowTyp)

        Return True

    End Function

    Friend Overrides Function oDelData() As Boolean
        ' Every delete request reports failure to the framework.
        Return False
    End Function

    Friend Overrides Function oSavData() As Boolean
        With edtForm
            ' Saves only when the master table named by MASTTAB holds rows. With
            ' `ContinueUpdateOnError` False, the first row that fails stops `Update` with an
            ' exception, which reaches the caller instead of being caught here.
            If .Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Rows.Count > 0 Then
                Dim ds1 As DataTable = .Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).GetChanges()
                .MainAdpt.ContinueUpdateOnError = False
                .MainAdpt.Update(.Mainds, myhashTab("MASTTAB").ToString.Trim)
            End If
        End With

        Return True
    End Function


    Private Sub dgvView_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvView.CellValueChanged
        Try
            ' Editing DAT01, DAT02 or DAT05 copies the value into DAT03, DAT04 or DAT06, and a
            ' blank source becomes "0". For a blank DAT05, "0" is written into DAT05 itself. That
            ' raises this event again, and the second pass copies "0" into DAT06. Any exception,
            ' such as a cell with no value, cancels the edit.
            If dgvView.Columns(e.ColumnIndex).Name = "DAT01" Or dgvView.Columns(e.ColumnIndex).Name = "DAT02" Or dgvView.Columns(e.ColumnIndex).Name = "DAT05" Then
                If dgvView.Rows(e.RowIndex).Cells("DAT01").Value.ToString.Trim = "" Then dgvView.Rows(e.RowIndex).Cells("DAT03").Value = "0" Else dgvView.Rows(e.RowIndex).Cells("DAT03").Value = dgvView.Rows(e.RowIndex).Cells("DAT01").Value
                If dgvView.Rows(e.RowIndex).Cells("DAT02").Value.ToString.Trim = "" Then dgvView.Rows(e.RowIndex).Cells("DAT04").Value = "0" Else dgvView.Rows(e.RowIndex).Cells("DAT04").Value = dgvView.Rows(e.RowIndex).Cells("DAT02").Value
                If dgvView.Rows(e.RowIndex).Cells("DAT05").Value.ToString.Trim = "" Then dgvView.Rows(e.RowIndex).Cells("DAT05").Value = "0" Else dgvView.Rows(e.RowIndex).Cells("DAT06").Value = dgvView.Rows(e.RowIndex).Cells("DAT05").Value
            End If
        Catch ex As Exception
            dgvView.CancelEdit()
        End Try


    End Sub

    Private Sub BudgetDetailForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        '打开预算对象树
        tvData.Nodes.Clear()
        ' Root node with six children keyed "1".."6". `tvData_AfterSelect` needs each node's text
        ' to contain a "]" and reads the code between the first character and that bracket.
        Dim tn As TreeNode = Me.tvData.Nodes.Add(readValue("[0]辅助核算", ShowTyp))
        tn.Nodes.Add(1, readValue("[KH]客户", ShowTyp))
        tn.Nodes.Add(2, readValue("[GS]供商", ShowTyp))
        tn.Nodes.Add(3, readValue("[BM]部门", ShowTyp))
        tn.Nodes.Add(4, readValue("[RY]人员", ShowTyp))
        tn.Nodes.Add(5, readValue("[CK]仓库", ShowTyp))
        tn.Nodes.Add(6, readValue("[WL]物料", ShowTyp))

        dgvView.DefaultCellStyle.ForeColor = Color.Black

        ' The type and subject columns are merged across rows. This takes effect together with
        ' `isMergeModel`, which is set in Load.
        dgvView.MergeColumnNames.Add("TYPBH")
        dgvView.MergeColumnNames.Add("TYPNAM")

        dgvView.MergeColumnNames.Add("KMBH")
        dgvView.MergeColumnNames.Add("KMMC")

        lbSYSBH.Visible = False
        ' The add, level and extra buttons are hidden or disabled. `btnAdd` is set twice, and both
        ' lines leave it disabled.
        btnAdd.Enabled = False
        LevelLabel.Visible = False
        LevelUpDown.Visible = False


        Button1.Enabled = False
        btnAdd.Enabled = False
        Button2.Enabled = False

        '将树隐藏在最下面
        tvData.SendToBack()

        ' Needs the table named by MASTTAB to exist in `Mainds` when the form is shown.
        addCount()

    End Sub

    Private Sub BudgetDetailForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both date pickers show only the year and start at today.
        Me.dat1.Value = Date.Today
        Me.dat2.Value = Date.Today
        Me.dat1.CustomFormat = "yyyy"
        Me.dat2.CustomFormat = "yyyy"
        dgvView.isMergeModel = True

    End Sub
    Private Sub addCount()
        ' Looks up the master table by its configured name and only acts when it has rows.
        If edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString).Rows.Count > 0 Then
            On Error Resume Next
        End If
    End Sub
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' Warns when neither a subject nor a payee is chosen, but still carries on to `addCount`.
        If SubjectNameBox.Text = "" And PayeeNameBox.Text = "" Then
            MsgBox(readValue("提醒:通过在*栏位中双击选择要查询的预算科目或预算对象(两者至少需要选择一项)！", ShowTyp))
        End If

        addCount()
    End Sub

    Private Sub btnAdvance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvance.Click
        addCount()
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            addCount()
        End If
    End Sub


    Private Sub dgvHint_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvView.CellFormatting
        If dgvView.Rows.Count < 2 Then
            Return
        Else

        End If

    End Sub

    Private Sub chkHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHide.Click
        ' The tree's visibility follows the checkbox.
        tvData.Visible = chkHide.Checked

    End Sub

    Private Sub tvData_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvData.AfterSelect


        If Not tvData.SelectedNode Is Nothing Then

            Dim i As Integer
            ' `i` becomes the depth of descendants below the selected node: 0 for a leaf, 1 when
            ' its children are leaves, 2 as a fallback. Only nodes with depth 0 or 1 go on to
            ' query, so in the tree built in Shown both the root and each child qualify.
            If (tvData.SelectedNode.GetNodeCount(True) <= 0) Then
                i = 0
            ElseIf Not (tvData.SelectedNode.LastNode Is Nothing) Then
                i = tvData.SelectedNode.LastNode.Level - tvData.SelectedNode.Level
            Else
                i = 2
            End If
            If i <= 1 Then
                Dim strTmp As String
                ' `i` is reused here as the position of "]". For text "[KH]..." it is 3, and
                ' `Substring(1, 2)` yields "KH" as the TYPBH filter.
                i = tvData.SelectedNode.Text.IndexOf("]")

                strTmp = tvData.SelectedNode.Text.Substring(1, i - 1).Trim
                strTmp = "(TYPBH=N" & AddYh(strTmp, 3) & ")"
                ' `oInitData` is run first so that `Buildwhe` and `Limitwhe` are current before
                ' they are folded into the query. It always returns True.
                If Me.oInitData Then
                    pubStrTmp2 = " where " & strTmp
                    pubStrTmp1 = "select " & returnStr(edtForm.Mainsel.Trim = "", "*", edtForm.Mainsel.Trim) & " from " & myhashTab("MGRDTAB")
                    pubStrTmp2 += returnStr(edtForm.Limitwhe = "", "", " and " & edtForm.Limitwhe)
                    pubStrTmp2 += returnStr(edtForm.Buildwhe.ToString.Trim = "", "", " and (" & edtForm.Buildwhe.ToString.Trim & ")")
                    ' Wraps the conditions built so far in a subquery of the form "where (1=1) and
                    ' KEY in (select CODENAM from SEARCHTABNAM where ...)". KEY is MASTKEY, or
                    ' "sysbh" when MASTKEY is blank.
                    pubStrTmp2 = IIf(myhashTab("MASTKEY").ToString.Trim <> "", " where (1=1) and " & myhashTab("MASTKEY").ToString.Trim, " where (1=1) and " & IIf(myhashTab("MASTKEY").ToString.Trim = "", "sysbh", myhashTab("MASTKEY").ToString.Trim)) & " in (select " & myhashTab("CODENAM") & " from " & myhashTab("SEARCHTABNAM") & pubStrTmp2 & ")"

                    ' The final select reads MGRDTAB with the subquery filter and the configured
                    ' order. The master table is cleared even when the `ISBILL` setting skips the
                    ' fill.
                    edtForm.MainAdpt.SelectCommand.CommandText = pubStrTmp1 & pubStrTmp2 & edtForm.Buildord
                    edtForm.Mainds.Tables(myhashTab("MASTTAB")).Clear()
                    If myhashTab("ISBILL") <> "T" Then

                        edtForm.MainAdpt.Fill(edtForm.Mainds, myhashTab("MASTTAB"))
                        addCount()
                    End If

                    If chkFormat.Checked Then
                        dgvView.AutoResizeRows()
                        dgvView.AutoResizeColumns()
                    End If

                End If

            End If

        End If


    End Sub

    Private Sub txtKMBH_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SubjectCodeBox.TextChanged
        ' Any edit to the subject code discards the earlier choice: the name, an ID of "0", both
        ' period lists and the loaded rows. Because the name has just been cleared, the subject
        ' condition below is always (1=1), and the query runs only when a payee name is present.
        SubjectNameBox.Text = ""
        txtKMID.Text = "0"
        PeriodStartCombo.Items.Clear()
        PeriodEndCombo.Items.Clear()
        edtForm.Mainds.Tables(myhashTab("MASTTAB")).Clear()
        '进行时段的控制
        If PayeeNameBox.Text = "" And SubjectNameBox.Text = "" Then Exit Sub
        ' Collects the distinct period codes (dwrate) with their HSWB type from both budget
        ' tables, newest first, so the first item is the latest period.
        pubStrTmp1 = " select distinct dwrate,hswb from tbyssysxm where " & IIf(SubjectNameBox.Text = "", "(1=1)", "dat07n=0" & txtKMID.Text.Trim) & IIf(PayeeNameBox.Text = "", " and (1=1)", " and exp3=0" & txtKHID.Text.Trim)
        pubStrTmp1 += " union select distinct dwrate,hswb from tbyssysxmjz where " & IIf(SubjectNameBox.Text = "", "(1=1)", "dat07n=0" & txtKMID.Text.Trim) & IIf(PayeeNameBox.Text = "", " and (1=1)", " and exp3=0" & txtKHID.Text.Trim) & " order by dwrate desc"
        ExecSQL(pubStrTmp1, True, pubRead2)
        While pubRead2.Read
            PeriodEndCombo.Items.Add(readValue(pubRead2.GetValue(0)))
            ' HSWB "J" with a 5-character code such as "20243" displays as year 2024 plus quarter
            ' 3. "Y" with a 6-character code such as "202407" displays as year plus month "07".
            ' Anything else is treated as a year.
            If readValue(pubRead2.GetValue(1)) = "J" And (readValue(pubRead2.GetValue(0)).Length = 5) Then
                PeriodStartCombo.Items.Add(readValue(pubRead2.GetValue(0)).Substring(0, 4) & readValue("年", ShowTyp) & readValue(pubRead2.GetValue(0)).Substring(4, 1) & readValue("季度", ShowTyp))
            ElseIf readValue(pubRead2.GetValue(1)) = "Y" And (readValue(pubRead2.GetValue(0)).Length = 6) Then
                PeriodStartCombo.Items.Add(readValue(pubRead2.GetValue(0)).Substring(0, 4) & readValue("年", ShowTyp) & readValue(pubRead2.GetValue(0)).Substring(4, 2) & readValue("月份", ShowTyp))
            Else
                PeriodStartCombo.Items.Add(readValue(pubRead2.GetValue(0)) & readValue("年", ShowTyp))
            End If


        End While

        ' Selecting index 0 on a freshly cleared list changes the index from -1, which fires
        ' `cmbQJ1_SelectedIndexChanged`. Both lines test the start combo's count, which equals the
        ' end combo's because of the parallel fill.
        PeriodStartCombo.SelectedIndex = IIf(PeriodStartCombo.Items.Count > 0, 0, PeriodStartCombo.SelectedIndex)
        PeriodEndCombo.SelectedIndex = IIf(PeriodStartCombo.Items.Count > 0, 0, PeriodStartCombo.SelectedIndex)

    End Sub
    Private Sub txtKHBH_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PayeeCodeBox.TextChanged
        ' Mirror of the subject-code handler for the payee side. Here the payee condition is
        ' always (1=1), and the query runs only when a subject name is present.
        PayeeNameBox.Text = ""
        txtKHID.Text = "0"
        PeriodStartCombo.Items.Clear()
        PeriodEndCombo.Items.Clear()

        edtForm.Mainds.Tables(myhashTab("MASTTAB")).Clear()
        '进行时段的控制
        If PayeeNameBox.Text = "" And SubjectNameBox.Text = "" Then Exit Sub
        pubStrTmp1 = " select distinct dwrate,hswb from tbyssysxm where " & IIf(SubjectNameBox.Text = "", "(1=1)", "dat07n=0" & txtKMID.Text.Trim) & IIf(PayeeNameBox.Text = "", " and (1=1)", " and exp3=0" & txtKHID.Text.Trim)
        pubStrTmp1 += " union select distinct dwrate,hswb from tbyssysxmjz where " & IIf(SubjectNameBox.Text = "", "(1=1)", "dat07n=0" & txtKMID.Text.Trim) & IIf(PayeeNameBox.Text = "", " and (1=1)", " and exp3=0" & txtKHID.Text.Trim) & " order by dwrate desc"
        ExecSQL(pubStrTmp1, True, pubRead2)
        While pubRead2.Read
            PeriodEndCombo.Items.Add(readValue(pubRead2.GetValue(0)))
            If readValue(pubRead2.GetValue(1)) = "J" And (readValue(pubRead2.GetValue(0)).Length = 5) Then
                PeriodStartCombo.Items.Add(readValue(pubRead2.GetValue(0)).Substring(0, 4) & readValue("年", ShowTyp) & readValue(pubRead2.GetValue(0)).Substring(4, 1) & readValue("季度", ShowTyp))
            ElseIf readValue(pubRead2.GetValue(1)) = "Y" And (readValue(pubRead2.GetValue(0)).Length = 6) Then
                PeriodStartCombo.Items.Add(readValue(pubRead2.GetValue(0)).Substring(0, 4) & readValue("年", ShowTyp) & readValue(pubRead2.GetValue(0)).Substring(4, 2) & readValue("月份", ShowTyp))
            Else
                PeriodStartCombo.Items.Add(readValue(pubRead2.GetValue(0)) & readValue("年", ShowTyp))
            End If

        End While
        PeriodStartCombo.SelectedIndex = IIf(PeriodStartCombo.Items.Count > 0, 0, PeriodStartCombo.SelectedIndex)
        PeriodEndCombo.SelectedIndex = IIf(PeriodStartCombo.Items.Count > 0, 0, PeriodStartCombo.SelectedIndex)
    End Sub
    ''' <summary>
    ''' Opens the `ufrmShowtip` picker on `tbyssyskm`. `PickSubjectButton` and Enter in
    ''' `PayeeCodeBox` also open it.
    ''' </summary>
    Private Sub txtKHBH_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PayeeCodeBox.DoubleClick
        Dim vcustfrm As New ufrmShowtip
        vcustfrm.thisCheck = False
        vcustfrm.thisImport = True
        vcustfrm.thisCondition = True
        vcustfrm.thisFilter = ""
        ' With a subject chosen, only entries whose SYSBH appears as EXP3 on `tbyssysxm` rows for
        ' that subject are offered.
        If SubjectNameBox.Text <> "" Then
            vcustfrm.thisSql("KMBH 编号,KMMC 预算科目,(case when isnull(ISQMTH,0)=1 then 'T' else 'F' end) 部门对象,MEMO 科目全称,isnull(SYSBH,0) SYSBH", "(SYSBH IN (select isnull(EXP3,0) from tbyssysxm where (isnull(DAT07N,0)=0" & txtKMID.Text.Trim & ") ))", "order by KMBH") = "tbyssyskm"
        Else
            ' Without a subject, and while no payee name is set, the typed code is matched against
            ' EASYCODE, KMBH and KMMC. Entries whose SYSBH appears as an EXP3 value in `tbyssyskm`
            ' are excluded.
            vcustfrm.thisSql("KMBH 编号,KMMC 预算科目,(case when isnull(ISQMTH,0)=1 then 'T' else 'F' end) 部门对象,MEMO 科目全称,isnull(SYSBH,0) SYSBH", IIf(PayeeNameBox.Text = "", "((EASYCODE like " & FormatLike(PayeeCodeBox.Text.Trim, 3) & ") or (KMBH like " & FormatLike(PayeeCodeBox.Text.Trim, 3) & ") or (KMMC like " & FormatLike(PayeeCodeBox.Text.Trim, 3) & "))", "(1=1)") & " and (SYSBH not IN (select isnull(EXP3,0) from tbyssyskm ))", "order by KMBH") = "tbyssyskm"
        End If


        vcustfrm.Tag = Me.Tag
        ' `pubTempHash2` is cleared before the dialog, so after it closes it holds only the rows
        ' picked this time.
        pubTempHash2.Clear()
        vcustfrm.ShowDialog()
        ' If the dialog returns nothing, the payee stays empty with ID 0. Setting the code fires
        ' `txtKHBH_TextChanged`, which wipes the name and ID. That is why the loop sets the code
        ' first and the name and ID after it. With several picked rows, the last one wins.
        PayeeCodeBox.Text = ""
        PayeeNameBox.Text = ""
        txtKHID.Text = 0
        For i As Integer = 1 To pubTempHash2.Count
            Dim objRow As DataGridViewRow = pubTempHash2.Item(i)
            PayeeCodeBox.Text = objRow.Cells("编号").Value.ToString()
            PayeeCodeBox.Tag = objRow.Cells("部门对象").Value.ToString()
            PayeeNameBox.Text = objRow.Cells("预算科目").Value.ToString()
            txtKHID.Text = objRow.Cells("SYSBH").Value.ToString()
        Next

        PeriodStartCombo.Items.Clear()
        PeriodEndCombo.Items.Clear()
        '进行时段的控制
        pubStrTmp1 = " select distinct dwrate,hswb from tbyssysxm where " & IIf(SubjectNameBox.Text = "", "(1=1)", "dat07n=0" & txtKMID.Text.Trim) & IIf(PayeeNameBox.Text = "", " and (1=1)", " and exp3=0" & txtKHID.Text.Trim)
        pubStrTmp1 += " union select distinct dwrate,hswb from tbyssysxmjz where " & IIf(SubjectNameBox.Text = "", "(1=1)", "dat07n=0" & txtKMID.Text.Trim) & IIf(PayeeNameBox.Text = "", " and (1=1)", " and exp3=0" & txtKHID.Text.Trim) & " order by dwrate desc"
        ExecSQL(pubStrTmp1, True, pubRead2)
        While pubRead2.Read
            PeriodEndCombo.Items.Add(readValue(pubRead2.GetValue(0)))
            If readValue(pubRead2.GetValue(1)) = "J" And (readValue(pubRead2.GetValue(0)).Length = 5) Then
                PeriodStartCombo.Items.Add(readValue(pubRead2.GetValue(0)).Substring(0, 4) & readValue("年", ShowTyp) & readValue(pubRead2.GetValue(0)).Substring(4, 1) & readValue("季度", ShowTyp))
            ElseIf readValue(pubRead2.GetValue(1)) = "Y" And (readValue(pubRead2.GetValue(0)).Length = 6) Then
                PeriodStartCombo.Items.Add(readValue(pubRead2.GetValue(0)).Substring(0, 4) & readValue("年", ShowTyp) & readValue(pubRead2.GetValue(0)).Substring(4, 2) & readValue("月份", ShowTyp))
            Else
                PeriodStartCombo.Items.Add(readValue(pubRead2.GetValue(0)) & readValue("年", ShowTyp))
            End If
        End While
        PeriodStartCombo.SelectedIndex = IIf(PeriodStartCombo.Items.Count > 0, 0, PeriodStartCombo.SelectedIndex)
        PeriodEndCombo.SelectedIndex = IIf(PeriodStartCombo.Items.Count > 0, 0, PeriodStartCombo.SelectedIndex)
        cmbQJ1_Click(PeriodStartCombo, Nothing)
    End Sub

    ''' <summary>
    ''' Opens the picker for the `SubjectCodeBox` side (also reached via `PickPayeeButton` or
    ''' Enter). The ID returned into `txtKMID` is filtered against the DAT07N column.
    ''' </summary>
    Private Sub txtKMBH_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SubjectCodeBox.DoubleClick
        Dim vcustfrm As New ufrmShowtip
        vcustfrm.thisCheck = False
        vcustfrm.thisImport = True
        vcustfrm.thisCondition = True
        vcustfrm.thisFilter = ""
        ' With no payee set, the list comes from `vTbysdeptandemp`. Otherwise it comes from
        ' `tbyssysxm` rows whose EXP3 equals the payee ID, returning DAT07N as SYSBH.
        If PayeeNameBox.Text = "" Then
            vcustfrm.thisSql("empbh 编号,empmc 预算对象,(case when isnull(xz,'')='部门预算' then 'T' else 'F' end) 部门对象,empid SYSBH", "", " order by bmid,bmbh,empbh") = "vTbysdeptandemp"
        Else
            vcustfrm.thisSql("KMBH 编号,KMMC 预算对象,(case when isnull(ISQMTH,0)=1 then 'T' else 'F' end) 部门对象,isnull(DAT07N,0) SYSBH", "(SYSBH IN (select isnull(SYSBH,0) from tbyssysxm where (isnull(EXP3,0)=0" & txtKHID.Text.Trim & ") ))", "order by KMBH") = "tbyssysxm"
        End If

        vcustfrm.Tag = Me.Tag
        pubTempHash2.Clear()
        vcustfrm.ShowDialog()
        ' Same clearing order as the payee side: the code is assigned before the name and ID,
        ' because the code's TextChanged handler resets both.
        SubjectCodeBox.Text = ""
        SubjectNameBox.Text = ""
        txtKMID.Text = 0
        For i As Integer = 1 To pubTempHash2.Count
            Dim objRow As DataGridViewRow = pubTempHash2.Item(i)
            SubjectCodeBox.Text = objRow.Cells("编号").Value.ToString()
            SubjectCodeBox.Tag = objRow.Cells("部门对象").Value.ToString()
            SubjectNameBox.Text = objRow.Cells("预算对象").Value.ToString()
            txtKMID.Text = objRow.Cells("SYSBH").Value.ToString()
        Next
        PeriodStartCombo.Items.Clear()
        PeriodEndCombo.Items.Clear()
        '进行时段的控制
        pubStrTmp1 = " select distinct dwrate,hswb from tbyssysxm where " & IIf(SubjectNameBox.Text = "", "(1=1)", "dat07n=0" & txtKMID.Text.Trim) & IIf(PayeeNameBox.Text = "", " and (1=1)", " and exp3=0" & txtKHID.Text.Trim)
        pubStrTmp1 += " union select distinct dwrate,hswb from tbyssysxmjz where " & IIf(SubjectNameBox.Text = "", "(1=1)", "dat07n=0" & txtKMID.Text.Trim) & IIf(PayeeNameBox.Text = "", " and (1=1)", " and exp3=0" & txtKHID.Text.Trim) & " order by dwrate desc"
        ExecSQL(pubStrTmp1, True, pubRead2)
        While pubRead2.Read
            PeriodEndCombo.Items.Add(readValue(pubRead2.GetValue(0)))
            If readValue(pubRead2.GetValue(1)) = "J" And (readValue(pubRead2.GetValue(0)).Length = 5) Then
                PeriodStartCombo.Items.Add(readValue(pubRead2.GetValue(0)).Substring(0, 4) & readValue("年", ShowTyp) & readValue(pubRead2.GetValue(0)).Substring(4, 1) & readValue("季度", ShowTyp))
            ElseIf readValue(pubRead2.GetValue(1)) = "Y" And (readValue(pubRead2.GetValue(0)).Length = 6) Then
                PeriodStartCombo.Items.Add(readValue(pubRead2.GetValue(0)).Substring(0, 4) & readValue("年", ShowTyp) & readValue(pubRead2.GetValue(0)).Substring(4, 2) & readValue("月份", ShowTyp))
            Else
                PeriodStartCombo.Items.Add(readValue(pubRead2.GetValue(0)) & readValue("年", ShowTyp))
            End If

        End While
        PeriodStartCombo.SelectedIndex = IIf(PeriodStartCombo.Items.Count > 0, 0, PeriodStartCombo.SelectedIndex)
        PeriodEndCombo.SelectedIndex = IIf(PeriodStartCombo.Items.Count > 0, 0, PeriodStartCombo.SelectedIndex)
        cmbQJ1_Click(PeriodStartCombo, Nothing)

    End Sub

    Private Sub txtKHBH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PayeeCodeBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtKHBH_DoubleClick(PayeeCodeBox, e)
        End If
    End Sub

    Private Sub txtKMBH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SubjectCodeBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtKMBH_DoubleClick(SubjectCodeBox, e)
        End If
    End Sub

    Private Sub cmbQJ1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PeriodStartCombo.SelectedIndexChanged
        ' Keeps the end combo on the same index. `oInitData` filters on `PeriodEndCombo.Text`,
        ' which is the raw code matching the start combo's display entry.
        PeriodEndCombo.SelectedIndex = PeriodStartCombo.SelectedIndex
        cmbQJ1_Click(PeriodStartCombo, Nothing)
    End Sub

    Private Sub btnXkm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PickSubjectButton.Click
        txtKHBH_DoubleClick(PayeeCodeBox, e)
    End Sub

    Private Sub btnXdx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PickPayeeButton.Click
        txtKMBH_DoubleClick(SubjectCodeBox, e)
    End Sub

    Private Sub cmbQJ1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PeriodStartCombo.Click
        Dim strZi As String = ""

        ' The restriction label is shown only when a period is selected.
        RestrictLabel.Visible = PeriodStartCombo.Text.Trim <> ""
        ' Checks the length before taking the last two characters. Those characters are the suffix
        ' appended while the list was built: the month suffix gives the monthly text, the quarter
        ' suffix gives the quarterly text, and anything else, such as a plain year, gives the
        ' yearly text.
        If PeriodStartCombo.Text.Length > 2 Then

            If PeriodStartCombo.Text.Substring(PeriodStartCombo.Text.Length - 2, 2) = "月份" Then
                strZi = readValue("仅限于月度预算", ShowTyp)
            ElseIf PeriodStartCombo.Text.Substring(PeriodStartCombo.Text.Length - 2, 2) = "季度" Then
                strZi = readValue("仅限于季度预算", ShowTyp)
            Else
                strZi = readValue("仅限于年度预算", ShowTyp)
            End If

            RestrictLabel.Text = strZi

        End If

    End Sub
End Class
