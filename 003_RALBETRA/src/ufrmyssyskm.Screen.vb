Imports JalsaVio
Imports JalsaVio.sysUtils

Partial Public Class ufrmyssyskm
    Inherits ufrmTabOne


    ''' <summary>
    ''' Fills the lookup combos before the form is shown. Several combos are filled in matching
    ''' pairs or triples from the same source, so index i means the same entry in each. The
    ''' SelectedIndexChanged handlers below depend on this to keep them in step.
    ''' </summary>
    Private Sub ufrmyssyskm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbYEFX.Items.Clear()
        cmbJDBH.Items.Clear()

        ' The two cmbYEFX entries line up by index with "0" and "1" in cmbJDBH, so picking the
        ' second cmbYEFX entry sets cmbJDBH to "1".
        cmbYEFX.Items.Add(readValue("借方", ShowTyp))
        cmbYEFX.Items.Add(readValue("贷方", ShowTyp))

        cmbJDBH.Items.Add(readValue("0", ShowTyp))
        cmbJDBH.Items.Add(readValue("1", ShowTyp))

        cmbDWZ.Items.Clear()
        cmbDWZ.Items.Add(readValue("零基预算法", ShowTyp))
        cmbDWZ.Items.Add(readValue("增量预算法", ShowTyp))
        cmbDWZ.Items.Add(readValue("固定预算法", ShowTyp))
        cmbDWZ.Items.Add(readValue("弹性预算法", ShowTyp))
        cmbDWZ.Items.Add(readValue("定期预算法", ShowTyp))
        cmbDWZ.Items.Add(readValue("滚动预算法", ShowTyp))
        cmbDWZ.Items.Add(readValue("概率预算法", ShowTyp))

        ' Fills cmbQTHSXM from tbsystyp. The Shown handler later copies these items into the
        ' grid's EASYCODE combo column.
        getFieldValues("tbsystyp", "val", "where kind=N'预算控制方式'", True, pubTempHash2, cmbQTHSXM)

        cmbHSWB.Items.Clear()
        cmbHSWBMC.Items.Clear()
        ' Column 0 (VAL) goes into the visible cmbHSWBMC and column 1 (MEMO) into cmbHSWB, one row
        ' per index, so cmbHSWBMC_SelectedIndexChanged can mirror the index.
        ExecSQL("select VAL,MEMO from tbsystyp where kind=N'预算账期'", True, pubRead1, True, pubComm1)
        While pubRead1.Read()
            cmbHSWBMC.Items.Add(readValue(pubRead1.GetValue(0), ShowTyp))
            cmbHSWB.Items.Add(readValue(pubRead1.GetValue(1), ShowTyp))
        End While

        cmbTYPID.Items.Clear()
        cmbTYPBH.Items.Clear()
        cmbTYPNAM.Items.Clear()
        ' Lists only leaf kinds: rows whose sysid no other row uses as preid, with AVAID 'T' and
        ' TMPHAS 'F'. Name, code and id go into three combos at the same index.
        ExecSQL("select strnam,strbh,sysid from tbyskind where (sysid not in (select preid from tbyskind)) and (AVAID='T') and (TMPHAS='F')", True, pubRead1, True, pubComm1)
        While pubRead1.Read
            cmbTYPNAM.Items.Add(readValue(pubRead1.GetValue(0), ShowTyp))
            cmbTYPBH.Items.Add(readValue(pubRead1.GetValue(1), ShowTyp))
            cmbTYPID.Items.Add(readValue(pubRead1.GetValue(2), ShowTyp))
        End While
    End Sub

    ''' <summary>
    ''' Sets up both detail grids and their adapters. It runs after initGridColumns, because it
    ''' looks up the ISQMTH and SHJG checkbox columns by name.
    ''' </summary>
    Private Sub initGrid()
        CType(dgvMain.Columns("ISQMTH"), DataGridViewCheckBoxColumn).TrueValue = Nothing
        CType(dgvMain.Columns("ISQMTH"), DataGridViewCheckBoxColumn).FalseValue = Nothing
        CType(dgvMain.Columns("ISQMTH"), DataGridViewCheckBoxColumn).IndeterminateValue = Nothing

        CType(dgvMain.Columns("SHJG"), DataGridViewCheckBoxColumn).TrueValue = Nothing
        CType(dgvMain.Columns("SHJG"), DataGridViewCheckBoxColumn).FalseValue = Nothing
        CType(dgvMain.Columns("SHJG"), DataGridViewCheckBoxColumn).IndeterminateValue = Nothing

        ' All four commands of each adapter are pointed at pubConn, so reads and writes go over
        ' the shared connection.
        adpMain.SelectCommand.Connection = pubConn
        adpMain.UpdateCommand.Connection = pubConn
        adpMain.InsertCommand.Connection = pubConn
        adpMain.DeleteCommand.Connection = pubConn
        ' The grid's Tag keeps the name of its detail source from myhashTab.
        dgvMain.Tag = myhashTab("DGRDDET1")

        adpMain1.SelectCommand.Connection = pubConn
        adpMain1.UpdateCommand.Connection = pubConn
        adpMain1.InsertCommand.Connection = pubConn
        adpMain1.DeleteCommand.Connection = pubConn
        dgv1.Tag = myhashTab("DGRDDET2")
    End Sub

    Private Sub addCount()

    End Sub

    ''' <summary>
    ''' The order of steps matters here. Data is initialised and the category tree is built. Then
    ''' handlers are attached, columns are built, then initGrid runs. After that the empty tables
    ''' are bound and the combo columns are filled.
    ''' </summary>
    Private Sub ufrmyssyskm_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim i As Integer
        Dim oForeColor As Color
        Dim k As Integer
        oInitData()


        ' Child nodes are read only when ReadNode produced at least one node.
        ReadNode(tvData.Nodes, 0, "vtbyskind", "")
        If tvData.GetNodeCount(True) > 0 Then
            ReadChild(tvData.Nodes, 0, "vtbyskind")
            If Not (tvData.TopNode Is Nothing) Then
                tvData.TopNode.Expand()
            End If
        End If

        AddHandler Me.dgvMain.DataError, AddressOf Me.grdDataError
        AddHandler Me.dgvMain.RowPostPaint, AddressOf Me.RowPostPaint
        AddHandler Me.dgvMain.CellFormatting, AddressOf Me.CellFormatting
        AddHandler Me.dgvMain.MouseUp, AddressOf GridMouseUp

        AddHandler Me.dgv1.DataError, AddressOf Me.grdDataError
        AddHandler Me.dgv1.RowPostPaint, AddressOf Me.RowPostPaint
        AddHandler Me.dgv1.CellFormatting, AddressOf Me.CellFormatting
        AddHandler Me.dgv1.MouseUp, AddressOf GridMouseUp

        ' Both grids use the same flags. Only rows with isshow=1 are shown, and the T19/T20
        ' settings are passed as booleans.
        initGridColumns(myhashTab("BH"), myhashTab("DGRDDET1"), dgvMain, pubEmpNo, False, "(isshow=1)", myhashTab("T19") <> "1", myhashTab("T20") <> "1", True)
        initGridColumns(myhashTab("BH"), myhashTab("DGRDDET2"), dgv1, pubEmpNo, False, "(isshow=1)", myhashTab("T19") <> "1", myhashTab("T20") <> "1", True)
        initGrid()

        strDefsel = "select * from " & myhashTab("DGRDDET1")
        dgvMain.AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue
        ' "where 1=2" returns no rows. The Fill therefore creates the DETTAB1 table in DsMain with
        ' its columns only, so dgvMain binds to an empty table.
        adtMain.SelectCommand.CommandText = strDefsel & " where 1=2"
        adtMain.Fill(DsMain, myhashTab("DETTAB1"))
        dgvMain.DataMember = myhashTab("DETTAB1")
        dgvMain.ContextMenuStrip = cmsMenu

        dgv1.AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue
        ' adtMain is reused with a new command text to create the empty DETTAB2 table for dgv1.
        adtMain.SelectCommand.CommandText = "select * from " & myhashTab("DGRDDET2") & " where 1=2"
        adtMain.Fill(DsMain, myhashTab("DETTAB2"))
        dgv1.DataMember = myhashTab("DETTAB2")
        dgv1.ContextMenuStrip = cmsMenu

        ' Copies the items that Load put into cmbQTHSXM. Load runs before Shown, so the list is
        ' already filled here.
        For k = 0 To cmbQTHSXM.Items.Count - 1
            CType(dgvMain.Columns("EASYCODE"), DataGridViewComboBoxColumn).Items.Add(cmbQTHSXM.Items(k))
        Next

        ' Each lookup reuses pubRead2 and reads column 0 into a combo column: QTHSXM on dgvMain,
        ' then JTGJ on dgv1.
        ExecSQL("select val from tbsystyp where kind=N'预算支出原则'", True, pubRead2, True, Nothing)
        While pubRead2.Read
            CType(dgvMain.Columns("QTHSXM"), DataGridViewComboBoxColumn).Items.Add(readValue(pubRead2.GetValue(0), ""))
        End While

        ExecSQL("select val from tbsystyp where kind=N'交通工具分类'", True, pubRead2, True, Nothing)
        While pubRead2.Read
            CType(dgv1.Columns("JTGJ"), DataGridViewComboBoxColumn).Items.Add(readValue(pubRead2.GetValue(0), ""))
        End While

        txtDAT02.ReadOnly = True
        addCount()
        Me.chkView.Visible = False
        dgvView.BringToFront()
        tvData.SendToBack()
        pnlBottom.SendToBack()
        dgvView.DefaultCellStyle.ForeColor = Color.Black
        dgvMain.EditMode = DataGridViewEditMode.EditOnEnter
        closeAll(Me)
    End Sub


    ''' <summary>
    ''' KeyValue 13 (Enter) moves to the next tab stop and 38 (Up arrow) moves to the previous one.
    ''' Nested controls are included, and wrap is False, so focus stops at either end of the tab
    ''' order.
    ''' </summary>
    Private Sub txtBH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkISXJLL.KeyDown, chkISCKWL.KeyDown, chkISWLWL.KeyDown, chkISGYSWL.KeyDown, chkISRYWL.KeyDown, chkISBMWL.KeyDown, chkISKHWL.KeyDown, chkISWLHS.KeyDown, chkISDJXJ.KeyDown, chkISRJZ.KeyDown, chkISYHKM.KeyDown, chkISXJKM.KeyDown, chkISSJHS.KeyDown, txtMEMO.KeyDown, chkISQMTH.KeyDown, cmbTYPNAM.KeyDown, cmbQTHSXM.KeyDown, cmbDWZ.KeyDown, cmbHSWBMC.KeyDown, cmbYEFX.KeyDown, txtEASYCODE.KeyDown, txtKMMC.KeyDown, txtKMBH.KeyDown
        If e.KeyValue = 13 Then
            SelectNextControl(sender, True, True, True, False)
        ElseIf e.KeyValue = 38 Then
            SelectNextControl(sender, False, True, True, False)
        End If
    End Sub

    ''' <summary>
    ''' Filters the main list to the category picked in the tree. Node text is expected to start
    ''' with one character, then the code, then "]". For example, "[0102] X" gives n=5 and keyname
    ''' "0102".
    ''' </summary>
    Private Sub tvData_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvData.AfterSelect
        Dim n As Integer
        Dim keyname As String = "0"

        If tvData.SelectedNode Is Nothing Then Exit Sub
        showCursor(Me)
        If Me.oInitData Then
            n = tvData.SelectedNode.Text.IndexOf("]")
            keyname = tvData.SelectedNode.Text.Substring(1, n - 1).Trim()

            '把须筛选的分类条件加入主窗口中即可
            edtForm.Buildwhe = edtForm.Buildwhe & " and ((TYPBH=N" & AddYh(keyname, 3) & ") OR ( (TYPID IN ( select SYSID from TBYSKIND where PREID in (select SYSID from TBYSKIND where TMPHAS='T' AND STRBH=N" & AddYh(keyname, 3) & "))) ))"

            ' Rebuilds the main query as the selected fields from MGRDTAB, then "where (1=1)",
            ' then Limitwhe and Buildwhe each when non-empty, then Buildord. Buildwhe matches rows
            ' whose TYPBH is the code, or whose TYPID is a child of a TMPHAS='T' kind with that
            ' STRBH.
            pubStrTmp1 = "select " & returnStr(edtForm.Mainsel.Trim = "", "*", edtForm.Mainsel.Trim) & " from " & myhashTab("MGRDTAB") & " where (1=1) "
            pubStrTmp1 = pubStrTmp1 & returnStr(edtForm.Limitwhe = "", "", " and " & edtForm.Limitwhe)
            pubStrTmp1 = pubStrTmp1 & returnStr(edtForm.Buildwhe.ToString.Trim = "", "", " and (" & edtForm.Buildwhe.ToString.Trim & ")")
            edtForm.MainAdpt.SelectCommand.CommandText = pubStrTmp1 + edtForm.Buildord
            ' The master table is cleared before Fill so rows from the previous filter are not
            ' kept alongside the new ones.
            edtForm.Mainds.Tables(myhashTab("MASTTAB")).Clear()
            edtForm.MainAdpt.Fill(edtForm.Mainds, myhashTab("MASTTAB"))

        End If
        closeAll(Me)
    End Sub

    ''' <summary>
    ''' Keeps the three kind combos on the same index, matching how Load filled them. The code and
    ''' id changes then flow into txtTYPBH and txtTYPID.
    ''' </summary>
    Private Sub cmbTYPNAM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTYPNAM.SelectedIndexChanged
        cmbTYPBH.SelectedIndex = cmbTYPNAM.SelectedIndex
        cmbTYPID.SelectedIndex = cmbTYPNAM.SelectedIndex
    End Sub

    Private Sub cmbTYPBH_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTYPBH.SelectedIndexChanged
        txtTYPBH.Text = cmbTYPBH.Text
    End Sub

    Private Sub cmbTYPID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTYPID.SelectedIndexChanged
        txtTYPID.Text = cmbTYPID.Text
    End Sub

    Private Sub cmbYEFX_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbYEFX.SelectedIndexChanged
        cmbJDBH.SelectedIndex = cmbYEFX.SelectedIndex
    End Sub

    Private Sub cmbHSWBMC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHSWBMC.SelectedIndexChanged
        cmbHSWB.SelectedIndex = cmbHSWBMC.SelectedIndex
    End Sub

    ''' <summary>
    ''' Opens a picker to choose the parent subject, then copies that parent's settings into this
    ''' form.
    ''' </summary>
    Private Sub txtEXP1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEXP1.DoubleClick
        Dim ustip As ufrmShowtip
        Dim i As Integer
        Dim v As DataGridViewRow

        Dim strTmp As String
        ' With no record number (empty or "0") the condition is always true. Otherwise it is true
        ' only when no tbyssyskm row has exp3 equal to this record's sysbh. The "0" prefix keeps
        ' the number numeric, so "12" becomes exp3=012.
        strTmp = IIf(lbSysbh.Text.Trim = "" Or lbSysbh.Text.Trim = "0", "(1=1)", " (not exists(select kmbh from tbyssyskm where exp3=0" & lbSysbh.Text.Trim & "))")
        ' getFieldValue returns PNAM only when the condition holds. An empty result therefore
        ' means this subject already has children, and its parent may not change.
        strTmp = readValue(getFieldValue("TBSYSPARAM", "PNAM", "WHERE " & strTmp), "")
        If strTmp.Trim = "" Then
            MessageBox.Show(readValue("操作不符合规则:" & txtKMMC.Text.Trim & "已存在下级科目,因此不得变更其上级科目！", ShowTyp))
            Exit Sub
        End If

        ustip = New ufrmShowtip()
        ustip.thisCheck = False
        ustip.thisImport = True
        ustip.thisCondition = True

        ustip.thisFilter = ""
        ' The rows offered exclude any sysbh used as exp3 in tbyssysxm, this record itself
        ' (sysbh<>0 plus lbSysbh, or 00 when empty) and rows with tmp5 of 3 or more. The KMMC/KMBH
        ' text filter applies only while no parent name is set.
        ustip.thisSql("KMBH 科目代号,KMMC 科目名称,DWZ 预算方法,DWZDW 附加,HSWBMC 预算期间,QTHSXM 报销验证,MEMO 科目全称,sysbh", "(sysbh not in (select isnull(exp3,0) from tbyssysxm)) " & IIf(txtEXP2.Text = "", "and ((KMMC like N" & FormatLike(txtEXP1.Text.Trim, 3) & ") or (KMBH like " & FormatLike(txtEXP1.Text.Trim, 3) & "))", "") & " and (sysbh<>0" & IIf(lbSysbh.Text = "", "0", lbSysbh.Text) & ") and (isnull(tmp5,0)<3)", "order by KMBH") = "tbyssyskm"
        ustip.Tag = Me.Tag

        ' Cleared so that after ShowDialog the table holds only the rows picked in this dialog.
        pubTempHash2.Clear()
        ustip.ShowDialog()

        ' The fields are reset before the loop. If nothing is picked, txtEXP3 stays "0" and the
        ' parent is empty. With several rows, the last one read wins.
        txtEXP1.Text = ""
        txtEXP2.Text = ""
        txtEXP3.Text = "0"
        For i = 1 To pubTempHash2.Count
            v = pubTempHash2(i)
            txtEXP1.Text = v.Cells("科目代号").Value.ToString
            txtEXP2.Text = v.Cells("科目名称").Value.ToString
            txtMEMO.Text = v.Cells("科目全称").Value.ToString
            txtDWZDW.Text = v.Cells("附加").Value.ToString
            ' IndexOf returns -1 for a value not in the list, and that clears the combo's
            ' selection.
            cmbDWZ.SelectedIndex = cmbDWZ.Items.IndexOf(v.Cells("预算方法").Value.ToString())
            cmbHSWBMC.SelectedIndex = cmbHSWBMC.Items.IndexOf(v.Cells("预算期间").Value.ToString())
            cmbQTHSXM.SelectedIndex = cmbQTHSXM.Items.IndexOf(v.Cells("报销验证").Value.ToString())
            txtEXP3.Text = v.Cells("SYSBH").Value.ToString()
        Next

        ' Each checkbox copies a flag from the chosen parent row: 'T' when the column is non-null
        ' and non-zero. If no row matches, the result is empty and the box is unchecked.
        chkISXJKM.Checked = readValue(getFieldValue("tbyssyskm", "(case when isnull(isxjkm,0)=0 then 'F' else 'T' end)", " where KMBH=" & AddYh(txtEXP1.Text.Trim, 3)), "") = "T"
        chkISKHWL.Checked = readValue(getFieldValue("tbyssyskm", "(case when isnull(iskhwl,0)=0 then 'F' else 'T' end)", " where KMBH=" & AddYh(txtEXP1.Text.Trim, 3)), "") = "T"
        chkISGYSWL.Checked = readValue(getFieldValue("tbyssyskm", "(case when isnull(isgyswl,0)=0 then 'F' else 'T' end)", " where KMBH=" & AddYh(txtEXP1.Text.Trim, 3)), "") = "T"
        chkISWLHS.Checked = readValue(getFieldValue("tbyssyskm", "(case when isnull(iswlhs,0)=0 then 'F' else 'T' end)", " where KMBH=" & AddYh(txtEXP1.Text.Trim, 3)), "") = "T"
        chkISBMWL.Checked = readValue(getFieldValue("tbyssyskm", "(case when isnull(isbmwl,0)=0 then 'F' else 'T' end)", " where KMBH=" & AddYh(txtEXP1.Text.Trim, 3)), "") = "T"
        chkISRYWL.Checked = readValue(getFieldValue("tbyssyskm", "(case when isnull(isrywl,0)=0 then 'F' else 'T' end)", " where KMBH=" & AddYh(txtEXP1.Text.Trim, 3)), "") = "T"
        chkISYHKM.Checked = readValue(getFieldValue("tbyssyskm", "(case when isnull(isyhkm,0)=0 then 'F' else 'T' end)", " where KMBH=" & AddYh(txtEXP1.Text.Trim, 3)), "") = "T"
        chkISCKWL.Checked = readValue(getFieldValue("tbyssyskm", "(case when isnull(isckwl,0)=0 then 'F' else 'T' end)", " where KMBH=" & AddYh(txtEXP1.Text.Trim, 3)), "") = "T"
        chkISDJXJ.Checked = readValue(getFieldValue("tbyssyskm", "(case when isnull(isdjxj,0)=0 then 'F' else 'T' end)", " where KMBH=" & AddYh(txtEXP1.Text.Trim, 3)), "") = "T"
        chkISRJZ.Checked = readValue(getFieldValue("tbyssyskm", "(case when isnull(isrjz,0)=0 then 'F' else 'T' end)", " where KMBH=" & AddYh(txtEXP1.Text.Trim, 3)), "") = "T"
        chkISWLWL.Checked = readValue(getFieldValue("tbyssyskm", "(case when isnull(iswlwl,0)=0 then 'F' else 'T' end)", " where KMBH=" & AddYh(txtEXP1.Text.Trim, 3)), "") = "T"
        chkISQMTH.Checked = readValue(getFieldValue("tbyssyskm", "(case when isnull(isqmth,0)=0 then 'F' else 'T' end)", " where KMBH=" & AddYh(txtEXP1.Text.Trim, 3)), "") = "T"
        chkISXJLL.Checked = readValue(getFieldValue("tbyssyskm", "(case when isnull(isxjll,0)=0 then 'F' else 'T' end)", " where KMBH=" & AddYh(txtEXP1.Text.Trim, 3)), "") = "T"
    End Sub

    ''' <summary>
    ''' Enter opens the picker again. Backspace or Delete clears the whole parent choice and sets
    ''' txtEXP3 back to "0".
    ''' </summary>
    Private Sub txtEXP1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEXP1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call txtEXP1_DoubleClick(txtEXP1, e)
        ElseIf e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            txtEXP3.Text = "0"
            txtEXP2.Text = ""
            txtEXP1.Text = ""
        End If
    End Sub

    Private Sub txtEXP2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEXP2.TextChanged
        ' The period combo can be edited only while no parent is chosen. Once a parent is picked,
        ' its period is copied in and locked.
        cmbHSWBMC.Enabled = txtEXP2.Text = ""
    End Sub
End Class
