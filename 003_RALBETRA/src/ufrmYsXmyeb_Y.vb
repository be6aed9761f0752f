' Filters a grid of budget rows and shows a totals row for them. oInitData turns the keyword box,
' the period and month pickers, the amount test in cmbBB/txtBWB and the scope options into SQL
' fragments in edtForm.Buildwhe, and picks a view name into myhashTab("MGRDTAB").
' tvData_AfterSelect adds a tree-node clause to those fragments, rebuilds the adapter's select
' text, fills the table named by myhashTab("MASTTAB") and calls addCount for the totals row. Data
' passes through shared state (edtForm, myhashTab, pubStrTmp1/pubStrTmp2, pubShareHash) rather
' than through parameters, so oInitData has to run before the select text is built. btnCount sends
' a grouped summary query to ufrmYsgroup_Y, and udDept_Click rebuilds the tbysdept ancestry table
' from departments.
Imports JalsaVio.sysUtils

Public Class ufrmYsXmyeb_Y
    Dim strDefsel As String

    ''' <summary>
    ''' Builds the select list and the filter text the query in tvData_AfterSelect uses. DATH is
    ''' 100*DAT31/DAT32 and DATT is 100*DAT31/DAT33, each rounded to two places with '%' appended;
    ''' for DAT31=50 and DAT32=200, DATH is 25 followed by '%'. A null or zero divisor gives just
    ''' '%' and no division. Each filter block below adds " and (...)" to Buildwhe only when its
    ''' fragment is non-empty.
    ''' </summary>
    Friend Overrides Function oInitData() As Boolean
        edtForm.FormKind = 1
        edtForm.MultiChkBox = False
        edtForm.PrintRepName = "repBxall"
        edtForm.MainAdpt = adtMain
        edtForm.Mainds = DsMain
        edtForm.Mainsel = "*,(case when isnull(dat32,0)>0 then convert( varchar,round(100*isnull(dat31,0)/isnull(dat32,0),2) )+'%' else '%' end) DATH,"
        edtForm.Mainsel &= "(case when isnull(dat33,0)>0 then convert( varchar,round(100*isnull(dat31,0)/isnull(dat33,0),2) )+'%' else '%' end) DATT "
        Dim strTmp As String = "", strTmp1, strTmp2 As String
        ' "(1=1)" gives every later " and (...)" something to attach to, even when no filter
        ' applies.
        edtForm.Buildwhe = "(1=1)"
        If TextBox1.Text.Trim() <> "" Then
            ' Each of the keys ZD1 to ZD5 that holds a non-blank column name adds " or (column
            ' like N'%text%')". Keys whose value is blank add nothing.
            strTmp &= returnStr(myhashTab("ZD1").ToString.Trim <> "", " or (" & myhashTab("ZD1").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            strTmp &= returnStr(myhashTab("ZD2").ToString.Trim <> "", " or (" & myhashTab("ZD2").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            strTmp &= returnStr(myhashTab("ZD3").ToString.Trim <> "", " or (" & myhashTab("ZD3").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            strTmp &= returnStr(myhashTab("ZD4").ToString.Trim <> "", " or (" & myhashTab("ZD4").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            strTmp &= returnStr(myhashTab("ZD5").ToString.Trim <> "", " or (" & myhashTab("ZD5").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            ' Removes the leading " or" (three characters), so " or (A like x) or (B like x)"
            ' becomes " (A like x) or (B like x)" before it is wrapped in " and (...)".
            If strTmp.Trim <> "" Then strTmp = strTmp.Substring(3, strTmp.Length - 3)
        End If
        edtForm.Buildwhe &= returnStr(strTmp.Trim = "", "", " and (" & strTmp & ")")

        strTmp = "" '预算期
        ' Builds the start period from the year in dat1 (shown as yyyy) plus a suffix. With
        ' cmbFZHS1 set to "Y", Num1=3 gives "03", so the result is the year text followed by "03".
        ' With "J" the number is added unpadded. If Num1 is hidden, only the year is used.
        strTmp1 = IIf((cmbFZHS1.Text = "Y") And (Num1.Visible), IIf(Num1.Value.ToString.Length = 2, Num1.Value.ToString, "0" & Num1.Value.ToString), "")
        strTmp1 = IIf((cmbFZHS1.Text = "J") And (Num1.Visible), Num1.Value.ToString, strTmp1)
        strTmp1 = dat1.Text & IIf(Num1.Visible, strTmp1, "") : strTmp1 = strTmp1.Replace(" ", "")
        strTmp2 = IIf((cmbFZHS1.Text = "Y") And (Num2.Visible), IIf(Num2.Value.ToString.Length = 2, Num2.Value.ToString, "0" & Num2.Value.ToString), "")
        strTmp2 = IIf((cmbFZHS1.Text = "J") And (Num2.Visible), Num2.Value.ToString, strTmp2)
        strTmp2 = dat2.Text & IIf(Num2.Visible, strTmp2, "") : strTmp2 = strTmp2.Replace(" ", "")
        ' The period range is applied only when chkDat is checked, a period type is chosen and a
        ' MASTDAT column is configured. It also limits HSWB to the chosen period type.
        If chkDat.Checked And (Not cmbFZHS1.Text = "") And (Not myhashTab("MASTDAT").ToString = "") Then
            strTmp = "(" & myhashTab("MASTDAT").ToString.Trim & " between " & AddYh(strTmp1, 3) & " and "
            strTmp = strTmp & AddYh(strTmp2, 3) & ")" & IIf(cmbFZHS1.Text = "", "", " and (HSWB=" & AddYh(cmbFZHS1.Text, 3) & ")")
        End If
        edtForm.Buildwhe &= returnStr(strTmp.Trim = "", "", " and (" & strTmp & ")")

        '选择月份
        strTmp1 = IIf((chkM.Checked) And (Num3.Visible), IIf(Num3.Value.ToString.Length = 2, Num3.Value.ToString, "0" & Num3.Value.ToString), "")
        ' The month numbers are padded to two digits only when chkM is checked and the pickers are
        ' visible. They are then added to the year text of datM1/datM2, so YER is compared as text
        ' over an inclusive range.
        strTmp2 = IIf((chkM.Checked) And (Num4.Visible), IIf(Num4.Value.ToString.Length = 2, Num4.Value.ToString, "0" & Num4.Value.ToString), "")
        strTmp1 = datM1.Text & strTmp1 : strTmp2 = datM2.Text & strTmp2
        strTmp1 = strTmp1.Replace(" ", "") : strTmp2 = strTmp2.Replace(" ", "")
        If chkM.Checked Then
            strTmp = "(YER between " & AddYh(strTmp1, 3) & " and " & AddYh(strTmp2, 3) & ")"
        End If
        edtForm.Buildwhe &= returnStr(strTmp.Trim = "", "", " and (" & strTmp & ")")

        Dim decBWB As Decimal
        ' The amount filter needs both an operator from cmbBB and a number that parses under the
        ' invariant culture. NumberStyles.Number accepts thousands separators, so ">" with
        ' "1,500.5" gives "(isnull(DAT31,0)>1500.5)". The operator text is placed into the SQL as
        ' it stands.
        If (cmbBB.Text = "") Or (Not Decimal.TryParse(txtBWB.Text.Trim, System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.InvariantCulture, decBWB)) Then
            strTmp = ""
        Else
            strTmp = "(isnull(DAT31,0)" & cmbBB.Text & decBWB.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
        End If
        edtForm.Buildwhe &= returnStr(strTmp.Trim = "", "", " and (" & strTmp & ")")

        ' The isqmth scope filter applies only when udDept is blank or 0. Index 1 keeps isqmth=1
        ' rows, index 2 keeps isqmth=0 rows, and index 0 adds nothing. The indexes follow the
        ' order in which the Shown handler adds the cmbFW items.
        If (readValue(udDept.Value, "") = "") Or (udDept.Value = 0) Then
            If cmbFW.SelectedIndex = 1 Then
                strTmp = "(isnull(isqmth,0)=1)"
            ElseIf cmbFW.SelectedIndex = 2 Then
                strTmp = "(isnull(isqmth,0)=0)"
            Else
                strTmp = ""
            End If

            edtForm.Buildwhe &= returnStr(strTmp.Trim = "", "", " and (" & strTmp & ")")
        End If
        ' udDept values 1 to 5 each pick a matching view. Any other value falls back to the
        ' default view name.
        If udDept.Value = 1 Then
            myhashTab("MGRDTAB") = "vtbyssysxmyebY_Y1"
        ElseIf udDept.Value = 2 Then
            myhashTab("MGRDTAB") = "vtbyssysxmyebY_Y2"
        ElseIf udDept.Value = 3 Then
            myhashTab("MGRDTAB") = "vtbyssysxmyebY_Y3"
        ElseIf udDept.Value = 4 Then
            myhashTab("MGRDTAB") = "vtbyssysxmyebY_Y4"
        ElseIf udDept.Value = 5 Then
            myhashTab("MGRDTAB") = "vtbyssysxmyebY_Y5"
        Else
            myhashTab("MGRDTAB") = "vTbyssysxmyebY_Y"
        End If
        edtForm.Buildord = myhashTab("ORDERPX")
        Return True
    End Function

    ''' <summary>
    ''' Refreshing re-runs the Load handler. That resets both year pickers to today and reloads the
    ''' period-type lists, but it does not query the data.
    ''' </summary>
    Friend Overrides Function oRefresh() As Boolean
        ufrmYsXmyeb_Y_Load(Nothing, Nothing)
        Return True
    End Function

    ''' <summary>
    ''' Sets the report and file name before calling the base print routine. Afterwards it falls
    ''' back to "repYsall" if PrintRepName came back blank. It also places the header values prtp1
    ''' to prtp3 in pubShareHash: a company-name value read from tbsystyp, the current employee name
    ''' and a fixed label.
    ''' </summary>
    Friend Overrides Function oPrtData(Optional ByVal intStart As Integer = 10) As Boolean
        Dim strTmp As String

        edtForm.repNam1 = "repBxall"
        edtForm.repfileNam1 = readValue("费用月报销状况一览表", ShowTyp)
        MyBase.oPrtData(10)

        edtForm.PrintRepName = IIf(edtForm.PrintRepName.Trim = "", "repYsall", edtForm.PrintRepName.Trim)
        pubStrTmp3 = ""
        pubShareHash("prtp1") = readValue(getFieldValue("tbsystyp", "val", " where kind=N'公司名称'"), ShowTyp)
        pubShareHash("prtp2") = pubEmpNam
        pubShareHash("prtp3") = readValue("受控", ShowTyp)
        Return True
    End Function

    Friend Overrides Function oDelData() As Boolean
        ' Deleting is turned off for this form by always returning False.
        Return False
    End Function

    ''' <summary>
    ''' Nothing is sent when the master table has no rows. Otherwise the adapter writes the table's
    ''' pending row changes, and with ContinueUpdateOnError False the first row that fails raises an
    ''' exception instead of being flagged and skipped.
    ''' </summary>
    Friend Overrides Function oSavData() As Boolean
        If edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Rows.Count > 0 Then
            edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).GetChanges()
            edtForm.MainAdpt.ContinueUpdateOnError = False
            edtForm.MainAdpt.Update(edtForm.Mainds, myhashTab("MASTTAB").ToString.Trim)
        End If
        Return True
    End Function

    Private Sub dgvView_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvView.CellValueChanged
        Try

        Catch ex As Exception
            Me.dgvView.CancelEdit()

        End Try
    End Sub
    '======显示窗体载入时先显示
    Private Sub ufrmYsXmyeb_Y_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Loads the department tree first. ReadChild runs only when ReadNode produced at least one
        ' node.
        ReadNode(Me.tvData.Nodes, 0, "vdepartments", "")
        Dim icount As Integer
        icount = Me.tvData.GetNodeCount(True)
        If icount > 0 Then
            ReadChild(tvData.Nodes, 0, "vdepartments")
            If Not Me.tvData.TopNode Is Nothing Then
                Me.tvData.TopNode.Expand()
            End If
        End If
        ' The order of these three items matters, because oInitData reads cmbFW.SelectedIndex as
        ' 0, 1 or 2.
        Me.cmbFW.Items.Add(readValue("全部", ShowTyp))
        Me.cmbFW.Items.Add(readValue("部门预算", ShowTyp))
        Me.cmbFW.Items.Add(readValue("个体预算", ShowTyp))
        Me.cmbFW.SelectedIndex = 0
        ' Cells with equal values in these columns are merged visually, together with isMergeModel
        ' set in Load.
        Me.dgvView.MergeColumnNames.Add("EXP1")
        Me.dgvView.MergeColumnNames.Add("EXP2")
        Me.dgvView.MergeColumnNames.Add("KMMC")
        Me.lbSYSBH.Visible = False
        Me.Button1.Enabled = False
        Me.btnAdd.Enabled = False
        Me.Button2.Enabled = False
        Me.chkDat.Enabled = False

        Me.Button2.Enabled = True
        Me.chkM.Checked = False
        ' From here to the end of the handler, any runtime error is skipped and the next line
        ' runs. That includes addCount at the end.
        On Error Resume Next
        Me.dgvView.DefaultCellStyle.ForeColor = Color.Black
        Me.lbSYSBH.Visible = False
        Me.rbKM.Visible = True
        Me.rbBM.Visible = True
        Me.Num1.Visible = False
        Me.Num2.Visible = False
        Me.pnlTree.SendToBack()
        Me.Panel2.SendToBack()
        Me.addCount()
    End Sub

    ''' <summary>
    ''' The date pickers show only a year, because the period strings in oInitData take only the
    ''' year part of their text.
    ''' </summary>
    Private Sub ufrmYsXmyeb_Y_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.dat1.Value = Date.Today
        Me.dat2.Value = Date.Today
        Me.dat1.CustomFormat = "yyyy"
        Me.dat2.CustomFormat = "yyyy"
        Me.datM1.CustomFormat = "yyyy"
        Me.datM2.CustomFormat = "yyyy"
        ' The blank cmbBB entry is the "no comparison" choice; oInitData skips the amount filter
        ' when cmbBB is blank.
        If Not Me.cmbBB.Items.Contains("") Then Me.cmbBB.Items.Add("")
        dgvView.isMergeModel = True
        Me.cmbFZHS.Items.Clear()
        Me.cmbFZHS1.Items.Clear()
        ' cmbFZHS and cmbFZHS1 are filled from the same rows, VAL into one and MEMO into the
        ' other. A blank item is then added to each, so an index in one list points to the same
        ' row in the other. cmbFZHS_SelectedIndexChanged depends on this alignment.
        ExecSQL("select VAL,MEMO from tbsystyp where kind=N'预算账期'", True, pubRead1, True, pubComm1)
        Do While pubRead1.Read()
            Me.cmbFZHS.Items.Add(readValue(pubRead1.GetValue(0), ShowTyp))
            Me.cmbFZHS1.Items.Add(readValue(pubRead1.GetValue(1), ShowTyp))
        Loop
        Me.cmbFZHS1.Items.Add(readValue("", ShowTyp))
        Me.cmbFZHS.Items.Add(readValue("", ShowTyp))
    End Sub

    ''' <summary>
    ''' Adds one totals row to the master table, marked with "∑" in KMBH. DAT31 to DAT33 hold the
    ''' column sums from DataTable.Compute. When every value is null, Compute returns DBNull,
    ''' readValue turns it into "", and "0" is stored. An empty table returns early, so no totals
    ''' row appears without data. On Error Resume Next skips any assignment that fails.
    ''' </summary>
    Private Sub addCount()
        Dim adtBook As DataRow
        If edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString).Rows.Count <= 0 Then Return
        On Error Resume Next
        adtBook = edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).NewRow
        adtBook("EXP1") = readValue("合计", ShowTyp)
        adtBook("EXP2") = " "
        adtBook("TYPID") = 0
        adtBook("EXP3") = 0
        adtBook("SYSBH") = 0
        adtBook("PSYSBH") = 0
        adtBook("EXP3") = 0
        adtBook("KMBH") = "∑"
        adtBook("KMMC") = ""
        adtBook("DWRATE") = "0"
        adtBook("DWRATE1") = ""
        adtBook("ISQMTH") = 0
        adtBook("MEMO") = ""
        adtBook("TYPBH") = ""
        adtBook("TYPNAM") = ""
        adtBook("JDBH") = 1
        adtBook("TMP5") = 0
        adtBook("SHJG") = 0
        adtBook("HSWB") = ""
        adtBook("DAT31") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT31)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT31)", ""), ""))
        adtBook("DAT32") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT32)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT32)", ""), ""))
        adtBook("DAT33") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT33)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT33)", ""), ""))
        edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Rows.Add(adtBook)
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' 关键字查询
        addCount()
    End Sub

    Private Sub btnAdvance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdvance.Click
        ' 高级查询
        addCount()
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' 关键字查询回车
        If e.KeyCode <> Keys.Enter Then Return
        ' Only the Enter key triggers the call; every other key returns at once.
        addCount()
    End Sub

    Private Sub dgvHint_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvView.CellFormatting
        ' Nothing is styled when the grid has at most one row, and the last grid row is always
        ' left as it is.
        If (dgvView.Rows.Count <= 1) Or (e.RowIndex = dgvView.Rows.Count - 1) Then Return

        If (Not dgvView.Rows(e.RowIndex).Cells("DAT31") Is Nothing) And (Not dgvView.Rows(e.RowIndex).Cells("DAT32") Is Nothing) And (Not dgvView.Rows(e.RowIndex).Cells("DAT33") Is Nothing) Then
            ' A cell turns pink when DAT31 is above a positive DAT32; if that test fails, it turns
            ' pink when DAT31 is above a positive DAT33. For example, DAT31=120 with DAT32=100 is
            ' pink, and DAT31=120 with DAT32=0 and DAT33=150 is not. Every cell of the row is
            ' checked the same way, so the whole row is colored.
            If (Not IsDBNull(dgvView.Rows(e.RowIndex).Cells("DAT31").Value)) AndAlso (Not IsDBNull(dgvView.Rows(e.RowIndex).Cells("DAT32").Value)) AndAlso ((dgvView.Rows(e.RowIndex).Cells("DAT31").Value > dgvView.Rows(e.RowIndex).Cells("DAT32").Value) And (dgvView.Rows(e.RowIndex).Cells("DAT32").Value > 0)) Then
                e.CellStyle.BackColor = Color.Pink
            ElseIf (Not IsDBNull(dgvView.Rows(e.RowIndex).Cells("DAT31").Value)) AndAlso (Not IsDBNull(dgvView.Rows(e.RowIndex).Cells("DAT33").Value)) AndAlso ((dgvView.Rows(e.RowIndex).Cells("DAT31").Value > dgvView.Rows(e.RowIndex).Cells("DAT33").Value) And (dgvView.Rows(e.RowIndex).Cells("DAT33").Value > 0)) Then
                e.CellStyle.BackColor = Color.Pink
            End If
        End If
    End Sub

    Private Sub chkHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHide.Click
        ' The tree panel is shown while chkHide is checked. rbBM_Click sets it checked before it
        ' rebuilds the tree.
        Me.pnlTree.Visible = Me.chkHide.Checked
    End Sub

    Private Sub tvData_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvData.AfterSelect
        If Me.tvData.SelectedNode Is Nothing Then Return
        Dim intLevel As Integer
        ' intLevel is 0 for a leaf. Otherwise it is the level of the last child minus the level of
        ' the node, which is 1 for a direct child, so both cases pass the "<= 1" test below.
        If Me.tvData.SelectedNode.GetNodeCount(True) <= 0 Then
            intLevel = 0
        ElseIf Not Me.tvData.SelectedNode.LastNode Is Nothing Then
            intLevel = Me.tvData.SelectedNode.LastNode.Level - Me.tvData.SelectedNode.Level
        Else
            intLevel = 2
        End If
        If intLevel <= 1 Then '小于明细
            ' 根据树状态查询
            Dim strTypNam As String
            Dim strTmp As String
            Dim strTyp As String
            Dim intIndex As Integer

            ' Node text looks like "[code] name", and the name is the trimmed text after the first
            ' "]". If there is no "]", IndexOf returns -1 and the whole text is used.
            intIndex = Me.tvData.SelectedNode.Text.IndexOf("]")
            strTypNam = Me.tvData.SelectedNode.Text.Substring(intIndex + 1, Me.tvData.SelectedNode.Text.Length - intIndex - 1).Trim
            ' The parsed id is added directly after a literal 0, so id "5" gives typid=05, which
            ' the database compares as the number 5, and an empty id gives typid=0. An id of "0"
            ' means no tree filter.
            strTmp = readValue(ParseBH(Me.tvData.SelectedNode.Tag, True), "")
            If Me.rbBM.Checked Then
                ' In department mode the clause keeps rows of that typid with isqmth=0, plus rows
                ' whose kmmc equals the node name with isqmth=1.
                strTyp = IIf(strTmp = "0", "(1=1)", "( (( (typid=0" & strTmp & ") ) and (isnull(isqmth,0)=0)) or ((isnull(kmmc,N'')=N" & AddYh(strTypNam, 3) & ") and (isnull(isqmth,0)=1)) )")

            Else
                ' In subject mode a level-0 node matches every subject of its type through
                ' tbyssyskm. A level-1 node matches its own exp3. Deeper nodes get "(1=2)", which
                ' returns no rows.
                If Me.tvData.SelectedNode.Level = 0 Then
                    strTyp = "(isnull(exp3,0) in (select sysbh from tbyssyskm where typid=0" & strTmp & "))"
                ElseIf Me.tvData.SelectedNode.Level = 1 Then
                    strTyp = "(isnull(exp3,0)=0" & strTmp & ")"
                Else
                    strTyp = "(1=2)"
                    ' 非法
                End If
            End If
            ' oInitData runs first so that Buildwhe and MGRDTAB reflect the current controls. In
            ' department mode MGRDTAB is then forced back to the default view, whatever udDept is
            ' set to.
            If oInitData() Then
                If Me.rbBM.Checked Then myhashTab("MGRDTAB") = "vTbyssysxmyebY_Y"
                pubStrTmp2 = " where " & strTyp
                pubStrTmp1 = "select " & returnStr(edtForm.Mainsel.Trim = "", "*", edtForm.Mainsel.Trim) & " from " & myhashTab("MGRDTAB")
                pubStrTmp2 &= returnStr(edtForm.Limitwhe = "", "", " and (" & edtForm.Limitwhe & ")")
                pubStrTmp2 &= returnStr(edtForm.Buildwhe.ToString.Trim = "", "", " and (" & edtForm.Buildwhe.ToString.Trim & ")")
                ' The clause built so far is wrapped in a subquery. Outer rows are kept when their
                ' key (MASTKEY, or sysbh if that is blank) appears in the CODENAM column of
                ' SEARCHTABNAM filtered by the tree clause, Limitwhe and Buildwhe. The right-hand
                ' side reads pubStrTmp2 before it is reassigned.
                pubStrTmp2 = IIf(myhashTab("MASTKEY").ToString.Trim = "", " where (1=1) and sysbh", " where (1=1) and " & IIf(myhashTab("MASTKEY").ToString.Trim = "", "sysbh", myhashTab("MASTKEY").ToString.Trim)) & " in (select " & myhashTab("CODENAM") & " from " & myhashTab("SEARCHTABNAM") & pubStrTmp2 & ")"
                edtForm.MainAdpt.SelectCommand.CommandText = pubStrTmp1 & pubStrTmp2 & edtForm.Buildord
                ' The placeholders are replaced with the current user's values. String.Replace is
                ' case-sensitive, so both spellings "@EmpNo" and "@EmpNO" need their own call.
                edtForm.MainAdpt.SelectCommand.CommandText = edtForm.MainAdpt.SelectCommand.CommandText.Replace("@EmpNo", pubEmpNo)
                edtForm.MainAdpt.SelectCommand.CommandText = edtForm.MainAdpt.SelectCommand.CommandText.Replace("@EmpNO", pubEmpNo)
                edtForm.MainAdpt.SelectCommand.CommandText = edtForm.MainAdpt.SelectCommand.CommandText.Replace("@EmpNam", pubEmpNam)
                edtForm.MainAdpt.SelectCommand.CommandText = edtForm.MainAdpt.SelectCommand.CommandText.Replace("@DepNo", pubDepNo)
                edtForm.MainAdpt.SelectCommand.CommandText = edtForm.MainAdpt.SelectCommand.CommandText.Replace("@DepNam", pubDepNam)
                edtForm.MainAdpt.SelectCommand.CommandText = edtForm.MainAdpt.SelectCommand.CommandText.Replace("@DepId", pubDepId)
                ' The table is cleared before filling so rows from an earlier node do not pile up.
                ' When ISBILL is "T", the table stays empty and no totals row is added.
                edtForm.Mainds.Tables(myhashTab("MASTTAB")).Clear()
                If myhashTab("ISBILL") <> "T" Then
                    edtForm.MainAdpt.Fill(edtForm.Mainds, myhashTab("MASTTAB"))
                    addCount()
                End If
                If Me.chkFormat.Checked = True Then
                    Me.dgvView.AutoResizeRows()
                    Me.dgvView.AutoResizeColumns()
                End If
            End If
        End If
    End Sub

    Private Sub cmbFZHS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFZHS.SelectedIndexChanged
        ' The two lists are parallel, so the matching cmbFZHS1 entry supplies the period code
        ' tested below. "J" allows sub-periods up to 4, "Y" up to 12, and anything else 1, which
        ' hides the pickers.
        Me.cmbFZHS1.SelectedIndex = Me.cmbFZHS.SelectedIndex
        If Me.cmbFZHS1.Text = "J" Then
            Me.Num1.Maximum = 4
            Me.Num2.Maximum = 4
        ElseIf Me.cmbFZHS1.Text = "Y" Then
            Me.Num1.Maximum = 12
            Me.Num2.Maximum = 12
        Else
            Me.Num1.Maximum = 1
            Me.Num2.Maximum = 1
        End If
        Me.Num1.Visible = Me.Num1.Maximum > 1
        Me.Num2.Visible = Me.Num2.Maximum > 1

        ' A non-blank period type checks chkDat, which the Shown handler disables for the user.
        ' chkDat_Click is then called to bring the pickers into line.
        Me.chkDat.Checked = Not Me.cmbFZHS.Text.Trim = ""
        Me.dat1.Enabled = Me.chkDat.Checked
        Me.dat2.Enabled = Me.chkDat.Checked
        Call chkDat_Click(Me.chkDat, e)
    End Sub

    Private Sub chkDat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDat.Click
        ' When chkDat is unchecked, the maximum is forced to 1. That hides Num1/Num2, and
        ' oInitData then leaves the sub-period off the period strings.
        Me.Num1.Enabled = Me.chkDat.Checked
        Me.Num2.Enabled = Me.chkDat.Checked
        If Not Me.chkDat.Checked Then
            Me.Num1.Maximum = 1
            Me.Num2.Maximum = 1
        ElseIf Me.cmbFZHS1.Text = "J" Then
            Me.Num1.Maximum = 4
            Me.Num2.Maximum = 4
        ElseIf Me.cmbFZHS1.Text = "Y" Then
            Me.Num1.Maximum = 12
            Me.Num2.Maximum = 12
        Else
            Me.Num1.Maximum = 1
            Me.Num2.Maximum = 1
        End If
        Me.Num1.Visible = Me.Num1.Maximum > 1
        Me.Num2.Visible = Me.Num2.Maximum > 1
    End Sub

    ''' <summary>
    ''' Handles both radio buttons. It shows the tree panel and rebuilds the tree: departments for
    ''' rbBM, otherwise top-level kinds limited to those referenced in tbyssyskm.
    ''' </summary>
    Private Sub rbBM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbBM.Click, rbKM.Click
        Me.chkHide.Checked = True
        Call chkHide_Click(Me.chkHide, e)
        Me.tvData.Nodes.Clear()
        If Me.rbBM.Checked Then
            ReadNode(Me.tvData.Nodes, 0, "vdepartments", "")
            Dim icount As Integer
            icount = Me.tvData.GetNodeCount(True)
            If icount > 0 Then
                ReadChild(tvData.Nodes, 0, "vdepartments")
            End If
            If Not Me.tvData.TopNode Is Nothing Then
                Me.tvData.TopNode.Expand()
            End If
        Else
            Dim tnk As TreeNode
            Dim strSysTyp As String
            ReadNode(Me.tvData.Nodes, 0, "vtbyskind", "((sysbh in (select typid from tbyssyskm)))")
            For Each tnk In Me.tvData.Nodes
                tnk.ImageIndex = 0
                ' A kind node whose tag gives an empty id is passed to ReadChild as "-1".
                strSysTyp = readValue(ParseBH(tnk.Tag, True), "")
                strSysTyp = IIf(strSysTyp = "", "-1", strSysTyp)
                ReadChild(tvData.Nodes, strSysTyp, "vtbyskind_")
            Next
            If Not Me.tvData.TopNode Is Nothing Then
                Me.tvData.TopNode.Expand()
            End If

        End If

    End Sub

    Private Sub btnCount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCount.Click
        ' Reuses the last filter from edtForm as the where clause of the sysbh subquery. The
        ' filter is dropped when it is Nothing, or when it contains "—" at a position after the
        ' first character. pubStrTmp1 keeps the clause that is used.
        pubStrTmp2 = edtForm.Lastwhe
        If pubStrTmp2 Is Nothing Then
            pubStrTmp2 = ""
            pubStrTmp1 = ""
        ElseIf readValue(pubStrTmp2, "").IndexOf("—") > 0 Then
            pubStrTmp2 = ""
            pubStrTmp1 = ""
        Else
            pubStrTmp1 = pubStrTmp2
        End If
        Dim strItem, strKM As String
        strItem = "select sysbh from vTbyssysxmyebY_Y " & pubStrTmp2
        strKM = "select isnull((select kmmc from tbyssyskm where kmbh=b.px1),'') KM,a.KMMC,"
        strKM &= "sum(isnull(a.DAT31,0)) DAT31,sum(isnull(a.DAT32,0)) DAT32,sum(isnull(a.DAT33,0)) DAT33,"
        ' Unlike the main grid, DATH and DATT here are DAT32 and DAT33 over DAT31, rounded to one
        ' place. Sums of 200 for DAT31 and 50 for DAT32 give 25.0 followed by '%'. A DAT31 sum of
        ' zero gives just '%'.
        strKM &= "(case when sum(isnull(a.DAT31,0))>0 then convert( varchar,round(sum(isnull(a.DAT32,0))*100/sum(isnull(a.DAT31,0)),1) )+'%' else '%' end) DATH,"
        strKM &= "(case when sum(isnull(a.DAT31,0))>0 then convert( varchar,round(sum(isnull(a.DAT33,0))*100/sum(isnull(a.DAT31,0)),1) )+'%' else '%' end) DATT "
        strKM &= " from vTbyssysxmyebY_Y a inner join tbyssyskm b on isnull(a.exp3,0)=isnull(b.sysbh,0) where (a.sysbh in (" & strItem & ")) "
        ' Unless pubEmpTrant is "1", rows are limited to those whose KMMC or TYPNAM equals the
        ' user's department name, with single quotes doubled inside the literal.
        If pubEmpTrant <> "1" Then strKM &= " and ((a.KMMC=N'" & Replace(pubDepNam, "'", "''") & "') or (isnull(a.TYPNAM,N'')=N'" & Replace(pubDepNam, "'", "''") & "')) "

        strKM &= "group by b.px1,a.KMMC "
        strKM &= "order by b.px1,a.KMMC"

        ' The dialog gets its query through pubStrTmp2, so the variable must be set before
        ' ShowDialog. The form is disposed once the dialog closes.
        pubStrTmp2 = strKM

        ' 打开窗口查看

        Dim frmShow As ufrmYsgroup_Y = New ufrmYsgroup_Y
        frmShow.ShowDialog()
        frmShow.Dispose()

    End Sub

    Private Sub datM1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles datM1.ValueChanged

    End Sub

    Private Sub Num3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Num3.ValueChanged

    End Sub

    Private Sub chkM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkM.Click
        ' Shows or hides the month range controls. oInitData pads the month numbers only while
        ' Num3/Num4 are visible.
        Me.datM1.Visible = Me.chkM.Checked
        Me.datM2.Visible = Me.chkM.Checked
        Me.Num3.Visible = Me.chkM.Checked
        Me.Num4.Visible = Me.chkM.Checked
        Me.Num3.Enabled = Me.chkM.Checked
        Me.Num4.Enabled = Me.chkM.Checked
        Me.lbtoM.Visible = Me.chkM.Checked

    End Sub

    Private Sub txtBWB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBWB.KeyPress
        ' Allows digits, backspace, one "." and one "-". A second "." or "-" is rejected, but the
        ' position of "-" is not checked; oInitData's TryParse makes the final decision.
        If e.KeyChar.ToString.Trim = "." And DirectCast(sender, TextBox).Text.IndexOf(".") >= 0 Then
            e.Handled = True
        ElseIf e.KeyChar.ToString.Trim = "-" And DirectCast(sender, TextBox).Text.IndexOf("-") >= 0 Then
            e.Handled = True
        Else
            e.Handled = Not (IsNumeric(e.KeyChar) Or (e.KeyChar.ToString.Trim = ".") Or (e.KeyChar) = vbBack Or (e.KeyChar.ToString.Trim = "-"))
        End If
    End Sub

    Private Sub udDept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles udDept.Click
        '重新生成部门层级
        Dim intCount As Integer = 0
        Dim strSQL, strTmp As String
        strTmp = ""
        ' The hierarchy is rebuilt only when the getFieldValue lookup returns a non-empty value.
        ' Its condition is true when some tbysdept row has ISUP=1 or when tbysdept is empty.
        strTmp = readValue(getFieldValue("TBCWPARAM", "NAMSTR", " where exists(select ITEMID from tbysdept where isnull(ISUP,0)=1) or (not exists(select ITEMID from tbysdept))"), "")
        If strTmp <> "" Then
            ' Clears tbysdept, then adds one self row per department (SYSID=SUBID) carrying its
            ' level. These self rows drive the loop below.
            strSQL = "delete from tbysdept"
            strSQL &= ";insert into tbysdept (SYSID,SUBID,LEV,ISUP,TMP,C0,C1,C2,C3,C4,C5) select SYSID A,SYSID B,isnull(部門級別,0) LEV,0,0,0,0,0,0,0,0 from departments"
            ExecSQL(strSQL, False, pubRead2, True, pubComm2)
            strSQL = "select SYSID,SUBID,LEV,ISUP from tbysdept order by isnull(LEV,0)"
            pubComm2.CommandText = strSQL
            ' The adapter's select command is swapped out only for this fill and restored right
            ' after, so later fills of the main data still use the original query.
            Dim adtBk As SqlOleDb.OleDbCommand = adtMain.SelectCommand
            adtMain.SelectCommand = pubComm2
            If Not DsMain.Tables("tbDept") Is Nothing Then DsMain.Tables("tbDept").Clear()
            adtMain.Fill(DsMain, "tbDept")
            adtMain.SelectCommand = adtBk
            For Each rowDept As DataRow In DsMain.Tables("tbDept").Rows
                ' tmp is reset to 0 before each department. The chain of inserts finds each
                ' generation by tmp=1 to 5, so rows left over from an earlier department would
                ' otherwise feed this one's chain.
                strSQL = "update tbysdept set tmp=0"
                ExecSQL(strSQL, False, pubRead1, True, pubComm1)

                ' The direct children get tmp=1. Each following insert adds the next generation
                ' under the same department, tmp=2 through 6, so descendants up to six levels down
                ' are recorded. The literal 0 placed before the id turns an empty id into 0.
                strSQL = "insert into tbysdept (SYSID,SUBID,LEV,ISUP,TMP,C0,C1,C2,C3,C4,C5) select PREID A,SYSID B,isnull(部門級別,0) C,0 D,1 E,0,0,0,0,0,0 from departments where preid=0" & rowDept("SYSID").ToString.Trim & " and sysid<>0" & rowDept("SYSID").ToString.Trim
                strSQL = strSQL & ";insert into tbysdept (SYSID,SUBID,LEV,ISUP,TMP,C0,C1,C2,C3,C4,C5) select 0" & rowDept("SYSID").ToString.Trim & " A,SYSID B,isnull(部門級別,0) C,0,2,0,0,0,0,0,0 from departments where (preid in (select SUBID from tbysdept where tmp=1)) "
                strSQL = strSQL & ";insert into tbysdept (SYSID,SUBID,LEV,ISUP,TMP,C0,C1,C2,C3,C4,C5) select 0" & rowDept("SYSID").ToString.Trim & " A,SYSID B,isnull(部門級別,0) C,0,3,0,0,0,0,0,0 from departments where (preid in (select SUBID from tbysdept where tmp=2)) "
                strSQL = strSQL & ";insert into tbysdept (SYSID,SUBID,LEV,ISUP,TMP,C0,C1,C2,C3,C4,C5) select 0" & rowDept("SYSID").ToString.Trim & " A,SYSID B,isnull(部門級別,0) C,0,4,0,0,0,0,0,0 from departments where (preid in (select SUBID from tbysdept where tmp=3)) "
                strSQL = strSQL & ";insert into tbysdept (SYSID,SUBID,LEV,ISUP,TMP,C0,C1,C2,C3,C4,C5) select 0" & rowDept("SYSID").ToString.Trim & " A,SYSID B,isnull(部門級別,0) C,0,5,0,0,0,0,0,0 from departments where (preid in (select SUBID from tbysdept where tmp=4)) "
                strSQL = strSQL & ";insert into tbysdept (SYSID,SUBID,LEV,ISUP,TMP,C0,C1,C2,C3,C4,C5) select 0" & rowDept("SYSID").ToString.Trim & " A,SYSID B,isnull(部門級別,0) C,0,6,0,0,0,0,0,0 from departments where (preid in (select SUBID from tbysdept where tmp=5)) "
                strSQL = strSQL & ";update tbysdept set C0=0 where SYSID=0" & rowDept("SYSID").ToString.Trim & " and SUBID=0" & rowDept("SYSID").ToString.Trim
                ' On the department's self row, Cn keeps its own SYSID when its level is at most
                ' n. Otherwise it holds the ancestor at level n, found among rows linking a
                ' level-n department to this one as SUBID. For a level-3 department under a
                ' level-1 id 10 and a level-2 id 20, C1=10, C2=20, and C3 to C5 equal its own id.
                strSQL = strSQL & ";update tbysdept set C1=(case when isnull(lev,0)<=1 then SYSID else isnull((select top 1 sysid from tbysdept where (sysid in (select sysid from tbysdept where sysid=subid and isnull(lev,0)=1)) and sysid<>subid and subid=0" & rowDept("SYSID").ToString.Trim & "),0) end) where SYSID=0" & rowDept("SYSID").ToString.Trim & " and SUBID=0" & rowDept("SYSID").ToString.Trim
                strSQL = strSQL & ";update tbysdept set C2=(case when isnull(lev,0)<=2 then SYSID else isnull((select top 1 sysid from tbysdept where (sysid in (select sysid from tbysdept where sysid=subid and isnull(lev,0)=2)) and sysid<>subid and subid=0" & rowDept("SYSID").ToString.Trim & "),0) end) where SYSID=0" & rowDept("SYSID").ToString.Trim & " and SUBID=0" & rowDept("SYSID").ToString.Trim
                strSQL = strSQL & ";update tbysdept set C3=(case when isnull(lev,0)<=3 then SYSID else isnull((select top 1 sysid from tbysdept where (sysid in (select sysid from tbysdept where sysid=subid and isnull(lev,0)=3)) and sysid<>subid and subid=0" & rowDept("SYSID").ToString.Trim & "),0) end) where SYSID=0" & rowDept("SYSID").ToString.Trim & " and SUBID=0" & rowDept("SYSID").ToString.Trim
                strSQL = strSQL & ";update tbysdept set C4=(case when isnull(lev,0)<=4 then SYSID else isnull((select top 1 sysid from tbysdept where (sysid in (select sysid from tbysdept where sysid=subid and isnull(lev,0)=4)) and sysid<>subid and subid=0" & rowDept("SYSID").ToString.Trim & "),0) end) where SYSID=0" & rowDept("SYSID").ToString.Trim & " and SUBID=0" & rowDept("SYSID").ToString.Trim
                strSQL = strSQL & ";update tbysdept set C5=(case when isnull(lev,0)<=5 then SYSID else isnull((select top 1 sysid from tbysdept where (sysid in (select sysid from tbysdept where sysid=subid and isnull(lev,0)=5)) and sysid<>subid and subid=0" & rowDept("SYSID").ToString.Trim & "),0) end) where SYSID=0" & rowDept("SYSID").ToString.Trim & " and SUBID=0" & rowDept("SYSID").ToString.Trim
                ExecSQL(strSQL, False, pubRead1, True, pubComm1)
            Next
        End If
    End Sub


End Class
