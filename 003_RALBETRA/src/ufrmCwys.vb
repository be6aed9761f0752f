' Drives a form that edits one record of the master table named by myhashTab("MASTTAB"), and shows
' the rows of the myhashTab("DGRDDET5") table that still have a positive yfke. When the form is
' shown, oInitData hands the form's controls and a filter to edtForm. The Shown handler then links
' the grid adapter to pubConn, fills the two combos and loads an empty table for the grid. Lookups
' on txtHSNAM fill txtHSID, txtBB and txtTZJE, and each txtBB or txtWBJE change recomputes txtHL
' and txtBBJE. oSavData writes every control back into a DataRow and pushes it through
' edtForm.MainAdpt before the base save runs.
Imports System.Math
Imports JalsaVio
Public Class ufrmCwys

    Friend Overrides Function oAddData() As Boolean
        MyBase.oAddData()
        If myhashTab("AUTOBH") = "1" Then
            ' Swaps the first six characters of the number for today's year and month digits
            ' ("yyyyMMdd" cut to six) and keeps characters 6 to 9 of the current text. The current
            ' number must have at least 10 characters or Substring throws, and anything past the
            ' tenth character is dropped.
            edtForm.StrbhControl.Text = Format(Today.Date, "yyyy-MM-dd").Replace("-", "").Substring(0, 6) + edtForm.StrbhControl.Text.Trim.Substring(6, 4)
        End If
        ' Setting txtWBJE here already fires txtBB_Textchanged, which may replace the "1" just put
        ' in txtHL with the rate of whatever currency txtBB still holds.
        txtHL.Text = "1" : txtKMH.Text = "0" : txtHSID.Text = "0" : txtBBJE.Text = "0" : txtWBJE.Text = "0" : txtTZJE.Text = "0" : txtFAXJE.Text = "0" : txtHJJE.Text = "0" : txtHXJE.Text = "0" : txtEXP2.Text = "0" : txtEXP3.Text = "0"
        chkAvaid.Checked = True
        ' Setting the local currency fires txtBB_Textchanged again, so txtHL ends as that
        ' currency's configured rate ("1" when none is configured) and txtBBJE is recomputed from
        ' the zero in txtWBJE.
        txtBB.Text = pubShareHash("localcurrency")
        ' Selects the first entry, or no entry when the combo is empty; the string from IIf is
        ' converted to the Integer index.
        cmbHSLB.SelectedIndex = IIf(cmbHSLB.Items.Count > 0, "0", "-1") : cmbYFLB.SelectedIndex = IIf(cmbYFLB.Items.Count > 0, "0", "-1")
        txtRZRQ.Text = Format(Today.Date, "yyyy-MM-dd") : txtRZQJ.Text = Format(Today.Date, "yyyy-MM-dd")
        TextBox38.Text = pubEmpNo
        TextBox37.Text = pubEmpNam
        TextBox36.Text = Format(Date.Today, "yyyy-MM-dd") + " " + TimeOfDay.ToLongTimeString.Trim()
        ' The starting states come from settings; oInitData registers txtSHZT and txtQRZT with
        ' edtForm as HJ1_Stat and HJ2_Stat.
        txtSHZT.Text = myhashTab("HJ1_KSZT")
        txtQRZT.Text = myhashTab("HJ2_KSZT")
        edtForm.StrbhControl.Focus()
        Return True
    End Function

    Private Sub btnYJRQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYJRQ.Click
        showDat(txtFKRQ)
    End Sub

    Friend Overrides Function oRefresh() As Boolean
        ' Only reruns the Load handler, which disables chkAvaid; nothing is reloaded from the
        ' database here.
        ufrmCwys_Load(Nothing, Nothing)
        Return True
    End Function

    Friend Overrides Function oPrtData(Optional ByVal intStart As Integer = 10) As Boolean
        Return True
    End Function

    Private Sub ufrmCwys_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Users cannot toggle chkAvaid; oAddData checks it, and oSavData stores its state in
        ' AVAID.
        chkAvaid.Enabled = False
    End Sub

    Private Sub ufrmCwys_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' oInitData runs first so edtForm is configured before the grid adapter and columns are
        ' set up.
        oInitData()
        adtMX.SelectCommand.Connection = pubConn
        adtMX.UpdateCommand.Connection = pubConn
        ' Both combos are filled from tbsystyp rows whose kind matches the given category text.
        getFieldValues("tbsystyp", "val", "where kind=N'销货核算'", True, pubTempHash2, cmbHSLB)
        getFieldValues("tbsystyp", "val", "where kind=N'预收分类'", True, pubTempHash2, cmbYFLB)
        dgvYFK.Tag = myhashTab("DGRDDET5")
        AddHandler dgvYFK.RowPostPaint, AddressOf RowPostPaint
        dgvYFK.AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue
        ' Both column sets go onto the same grid, one from DGRDDET4 and one from DGRDDET5, each
        ' with its own column condition; the T19 and T20 flags are passed negated.
        initGridColumns(myhashTab("BH"), myhashTab("DGRDDET4"), dgvYFK, pubEmpNo, edtForm.MultiChkBox, "(col4=1)", myhashTab("T19") <> "1", myhashTab("T20") <> "1")
        initGridColumns(myhashTab("BH"), myhashTab("DGRDDET5"), dgvYFK, pubEmpNo, edtForm.MultiChkBox, "(col5=1)", myhashTab("T19") <> "1", myhashTab("T20") <> "1", True)
        ' "top 0" brings back only the schema, so the table exists with its columns but no rows.
        ' tcMain_SelectedIndexChanged checks for this table before refilling it.
        adtMX.SelectCommand.CommandText = "select top 0 * from " & myhashTab("DGRDDET5")
        adtMX.Fill(DsMain, myhashTab("DGRDDET5"))
        dgvYFK.DataMember = myhashTab("DGRDDET5")
        dgvYFK.ContextMenuStrip = cmsMenu
    End Sub

    Friend Overrides Function oInitData() As Boolean
        Dim impcond As String = ""
        edtForm.FormKind = 3
        ' The two stages each get their own status, user, date and GH controls, which oSavData
        ' later writes as SH* and QR* columns.
        edtForm.HJ1_Stat = txtSHZT : edtForm.HJ1_User = txtSHNAM : edtForm.HJ1_Date = txtSHDAT : edtForm.HJ1_GH = txtSHGH
        edtForm.HJ2_Stat = txtQRZT : edtForm.HJ2_User = txtQRNAM : edtForm.HJ2_Date = txtQRDAT : edtForm.HJ2_GH = txtQRGH

        edtForm.MultiChkBox = False
        edtForm.StrbhControl = txtBH
        edtForm.EditContain1 = TabPage2 : edtForm.EditContain2 = pnlDettop : edtForm.EditContain3 = pnlDetbottom
        edtForm.PrintRepName = "repCwfkd"

        edtForm.MainAdpt = adtMain
        edtForm.Mainds = DsMain : edtForm.Mainsel = "*"
        edtForm.Buildwhe = "(1=1)"
        If TextBox1.Text.Trim <> "" Then
            ' Each configured field ZD1 to ZD5 adds " or (field like N<pattern>)". With ZD1 and
            ' ZD3 set, two fragments remain, and Substring(3) removes the first " or", leaving "
            ' (ZD1 like ...) or (ZD3 like ...)".
            impcond += returnStr(myhashTab("ZD1").ToString.Trim <> "", " or (" & myhashTab("ZD1").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            impcond += returnStr(myhashTab("ZD2").ToString.Trim <> "", " or (" & myhashTab("ZD2").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            impcond += returnStr(myhashTab("ZD3").ToString.Trim <> "", " or (" & myhashTab("ZD3").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            impcond += returnStr(myhashTab("ZD4").ToString.Trim <> "", " or (" & myhashTab("ZD4").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            impcond += returnStr(myhashTab("ZD5").ToString.Trim <> "", " or (" & myhashTab("ZD5").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            If impcond.Trim <> "" Then impcond = impcond.Substring(3, impcond.Length - 3)
        End If
        ' The search terms are ANDed onto "(1=1)" only when at least one field was configured and
        ' text was typed, e.g. "(1=1) and ( (...) or (...))".
        edtForm.Buildwhe += returnStr(impcond.Trim = "", "", " and (" & impcond & ")")
        impcond = ""
        ' The date range is added only when chkDat is checked and a MASTDAT column is configured;
        ' between includes both dat1 and dat2.
        If chkDat.Checked And myhashTab("MASTDAT").ToString <> "" Then
            impcond = "(" & myhashTab("MASTDAT").ToString.Trim & " between " & AddYh(dat1.Text, 3) & " and "
            impcond += AddYh(dat2.Text, 3) & ")"
        End If
        edtForm.Buildwhe += returnStr(impcond.Trim = "", "", " and (" & impcond & ")")
        edtForm.Buildord = myhashTab("ORDERPX")

        ' All edtForm settings and the signature pictures are assigned before MyBase.oInitData,
        ' which is called last.
        picSign1 = picSH : picSign2 = picQR : picSign3 = picSP
        MyBase.oInitData()
        Return True
    End Function

    Friend Overrides Function oDelData() As Boolean
        Return MyBase.oDelData()
    End Function

    Friend Overrides Function oSavData() As Boolean
        ' A HSID of "0" means no lookup has picked a record, because txtKHBH_TextChanged resets it
        ' on any typing in txtHSNAM.
        If txtBH.Text.Trim = "" Or txtHSID.Text.Trim = "0" Or txtHSID.Text.Trim = "" Or txtHSNAM.Text.Trim = "" Then
            MsgBox(readValue("编号及核算项目必填！", ShowTyp)) : Return False
        End If
        Dim blnAddTyp As Boolean
        ' Rows.Find needs a primary key on the master table. blnAddTyp is True when a row with
        ' this SYSBH already exists, so True means update and False means insert.
        Dim dr As DataRow = edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Rows.Find(lbSysbh.Text.Trim())
        blnAddTyp = (dr IsNot Nothing)
        If Not blnAddTyp Then
            dr = edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).NewRow()
        Else
            dr.BeginEdit()
        End If

        dr("SYSBH") = lbSysbh.Text.Trim()
        dr("BH") = txtBH.Text.Trim()
        dr("DB") = 2
        dr("YFLB") = cmbYFLB.Text.Trim()
        dr("HSLB") = cmbHSLB.Text.Trim() : dr("HSNAM") = txtHSNAM.Text.Trim()
        dr("RZRQ") = txtRZRQ.Text.Trim() : dr("RZQJ") = txtRZQJ.Text.Trim()
        dr("HSID") = txtHSID.Text.Trim()
        dr("JSFS") = txtJSFS.Text.Trim() : dr("FPHM") = txtFPHM.Text.Trim()
        dr("KMH") = txtKMH.Text.Trim() : dr("KMNAM") = txtKMNAM.Text.Trim() : dr("KMALL") = txtKMALL.Text.Trim() : dr("PZZ") = txtPZZ.Text.Trim()
        ' Blank currency, rate and amount fields fall back to the local currency, "1" and "0".
        dr("BB") = IIf(txtBB.Text.Trim = "", pubShareHash("localcurrency"), txtBB.Text.Trim) : dr("HL") = IIf(txtHL.Text.Trim = "", "1", txtHL.Text.Trim)
        dr("WBJE") = IIf(txtWBJE.Text.Trim = "", "0", txtWBJE.Text.Trim) : dr("BBJE") = IIf(txtBBJE.Text.Trim = "", "0", txtBBJE.Text.Trim)
        dr("TZJE") = IIf(txtTZJE.Text.Trim = "", "0", txtTZJE.Text.Trim) : dr("FKRQ") = txtFKRQ.Text.Trim() : dr("AVAID") = chkAvaid.Checked : dr("FAXJE") = IIf(txtFAXJE.Text.Trim = "", "0", txtFAXJE.Text.Trim)
        dr("MEMO") = txtMemo.Text.Trim() : dr("CRTGH") = TextBox38.Text.Trim() : dr("CRTNAM") = TextBox37.Text.Trim() : dr("CRTDAT") = TextBox36.Text.Trim()
        dr("SHGH") = txtSHGH.Text.Trim() : dr("SHNAM") = txtSHNAM.Text.Trim() : dr("SHDAT") = txtSHDAT.Text.Trim() : dr("QRGH") = txtQRGH.Text.Trim() : dr("QRNAM") = txtQRNAM.Text.Trim()
        dr("QRDAT") = txtQRDAT.Text.Trim() : dr("SPGH") = txtSPGH.Text.Trim() : dr("SPNAM") = txtSPNAM.Text.Trim() : dr("SPDAT") = txtSPDAT.Text.Trim()
        dr("HJJE") = IIf(txtHJJE.Text.Trim = "", "0", txtHJJE.Text.Trim) : dr("BBFK") = chkBBFK.Checked
        ' An existing row keeps its stored HXJE and a new row starts at 0; txtHXJE is never
        ' written back.
        dr("HXJE") = IIf(blnAddTyp, dr("HXJE"), 0) : dr("EXP1") = ""
        dr("EXP2") = IIf(txtEXP2.Text.Trim = "", "0", txtEXP2.Text.Trim) : dr("EXP3") = IIf(txtEXP3.Text.Trim = "", "0", txtEXP3.Text.Trim)

        If Not blnAddTyp Then
            edtForm.Mainds.Tables(myhashTab("MASTTAB")).Rows.Add(dr)
        Else
            dr.EndEdit()
        End If
        ' The adapter writes this table to the database before the base save runs. If
        ' MyBase.oSavData then returns False, the row has already been saved.
        edtForm.MainAdpt.Update(edtForm.Mainds, myhashTab("MASTTAB"))
        edtForm.Mainds.Tables(myhashTab("MASTTAB")).AcceptChanges()

        blnAddTyp = MyBase.oSavData()
        Return blnAddTyp
    End Function

    Friend Overrides Function oChkData(ByVal grdRow As System.Windows.Forms.DataGridViewRow, ByVal chkFlag As String, Optional ByVal chkFlagNam As String = "") As Boolean
        Return True
    End Function

    Private Sub btnYQRQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYQRQ.Click
        showDat(txtRZRQ)
    End Sub

    Private Sub khDoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHSNAM.DoubleClick
        Dim i As Integer
        Dim wfc As ufrmShowtip
        Dim tmpStr As String = ""
        Dim dgr As DataGridViewRow
        ' The typed text is captured before the fields are cleared, because each lookup filters on
        ' it.
        tmpStr = IIf(CType(sender, TextBox).Name = "txtHSNAM", txtHSNAM.Text.Trim(), tmpStr)
        txtHSID.Text = "0" : txtHSNAM.Text = "" : txtTZJE.Text = "0"
        ' The category text chooses the source: the department tree dialog, the employee list, or
        ' the customer list for any other value, including none.
        If CType(sender, TextBox).Name = "txtHSNAM" And cmbHSLB.Text = "部门" Then
            ' The pubStrTmp variables carry data to and from ufrmTreedlg: pubStrTmp3 passes in the
            ' view name. Afterwards a non-empty pubStrTmp1 means a choice was made, and pubStrTmp3
            ' and pubStrTmp2 return the name and id.
            pubStrTmp1 = "" : pubStrTmp2 = "" : pubStrTmp3 = "vdepartments"
            Dim fm As New ufrmTreedlg : fm.ShowDialog()
            ' In this single-line If, all three assignments depend on the condition. The name is
            ' set before the id because its TextChanged handler resets txtHSID to "0".
            If pubStrTmp1 <> "" Then txtHSNAM.Text = pubStrTmp3 : txtHSID.Text = pubStrTmp2 : txtBB.Text = pubShareHash("localcurrency")
        ElseIf CType(sender, TextBox).Name = "txtHSNAM" And cmbHSLB.Text = "个人" Then
            wfc = New ufrmShowtip
            wfc.thisCheck = False : wfc.thisImport = True : wfc.thisCondition = True : wfc.thisFilter = ""
            ' Only employees whose department is not 'away' and whose zzzt is 在职 are listed,
            ' matched on name or number.
            wfc.thisSql("員工編號,部門,員工姓名,籍貫,職務,手機,sysbh", "(部門<>N'away') and (zzzt=N'在职') and ((員工姓名 like N" & FormatLike(tmpStr.Trim, 3) & ") or (員工編號 like N" & FormatLike(tmpStr.Trim, 3) & "))", "order by 員工姓名") = "employees"
            ' pubTempHash2 is cleared so that after the dialog it holds only the picked rows,
            ' keyed from 1. With several rows the last one wins; with none the fields stay
            ' cleared.
            CType(wfc, Control).Tag = Me.Tag : pubTempHash2.Clear() : wfc.ShowDialog()
            For i = 1 To pubTempHash2.Count
                dgr = pubTempHash2(i)
                txtHSNAM.Text = dgr.Cells("員工姓名").Value.ToString.Trim
                txtBB.Text = pubShareHash("localcurrency") : txtHSID.Text = dgr.Cells("SYSBH").Value.ToString.Trim
            Next
        Else
            wfc = New ufrmShowtip
            wfc.thisCheck = False : wfc.thisImport = True : wfc.thisCondition = True : wfc.thisFilter = "" : wfc.findModBH = "110100"
            wfc.thisSql("客戶編號 编号,客戶簡稱 客户简称,幣別 币别,傳真 传真,聯絡人 联络人,每月結帳日 每月结帐日,isnull(YFKE,0) 预收余额,SYSBH", "(客戶編號 like N" & FormatLike(tmpStr.Trim, 3) & ") or (客戶全稱 like N" & FormatLike(tmpStr.Trim, 3) & ") or (統一編號 like N" & FormatLike(tmpStr.Trim, 3) & ")", "order by 客戶編號") = "customers"
            CType(wfc, Control).Tag = Me.Tag : pubTempHash2.Clear() : wfc.ShowDialog()
            For i = 1 To pubTempHash2.Count
                dgr = pubTempHash2(i) : txtHSNAM.Text = dgr.Cells("客户简称").Value.ToString.Trim
                ' The customer's currency goes into txtBB, which fires the rate recalculation, and
                ' its advance balance goes into txtTZJE.
                txtBB.Text = dgr.Cells("币别").Value.ToString.Trim : txtHSID.Text = dgr.Cells("SYSBH").Value.ToString.Trim : txtTZJE.Text = dgr.Cells("预收余额").Value.ToString.Trim
            Next
        End If
    End Sub

    Private Sub txtKHBH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHSNAM.KeyDown
        ' Enter runs the same lookup as a double-click.
        If e.KeyCode = Keys.Enter Then khDoubleClick(sender, e)
    End Sub

    Friend Overrides Function getImpcond(ByVal intflag As Integer, Optional ByVal strSour As String = "", Optional ByVal strDest As String = "") As String
        Dim tmpStr As String = ""
        Return tmpStr
    End Function

    Private Sub txtKHBH_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHSNAM.TextChanged
        ' Any edit to the name invalidates the stored id, so only a name picked through a lookup
        ' passes the check in oSavData.
        txtHSID.Text = "0"
    End Sub

    Private Sub txtBB_Textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBB.TextChanged, txtWBJE.TextChanged
        ' Runs for changes to both txtBB and txtWBJE. The rate is the show value of the tbsystyp
        ' row of kind 币别 whose MEMO equals the currency.
        txtHL.Text = getFieldValue("tbsystyp", "show", " where kind=N'币别' and MEMO=N" + AddYh(txtBB.Text.Trim(), 3)).Trim
        txtHL.Text = IIf(txtHL.Text.Trim = "", "1", txtHL.Text.Trim)
        ' After the previous line the rate is never blank, so only a "0" rate takes this branch
        ' and zeroes both amounts.
        If txtHL.Text.Trim = "" Or txtHL.Text.Trim = "0" Then
            txtBBJE.Text = "0" : txtWBJE.Text = "0"
        Else
            ' The local amount is the foreign amount divided by the rate, rounded to jejd decimals
            ' (0 when jejd is missing). For example, 100 / 8 with jejd 2 gives 12.5. Non-numeric
            ' text throws InvalidCastException.
            txtBBJE.Text = Math.Round(CDbl(IIf(txtWBJE.Text.Trim = "", "0", txtWBJE.Text.Trim)) / txtHL.Text.Trim, CInt(IIf(pubShareHash("jejd") Is Nothing, "0", pubShareHash("jejd")).ToString.Trim))
        End If
    End Sub

    Private Sub btnRZQJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRZQJ.Click
        showDat(txtRZQJ)
    End Sub

    Private Sub tcMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcMain.SelectedIndexChanged
        ' Index 2 is the remaining-balance grid. It is reloaded on every visit and lists only rows
        ' whose yfke is above 0. ufrmMore's Shown passes by it before this form's Shown has made
        ' the grid's table.
        If tcMain.SelectedIndex = 2 AndAlso DsMain.Tables.Contains(myhashTab("DGRDDET5")) Then
            ' Clearing first means the rows of the previous visit are not kept alongside the new
            ' fill.
            DsMain.Tables(myhashTab("DGRDDET5")).clear() : adtMX.SelectCommand.CommandText = "select * from " & myhashTab("DGRDDET5") & " where isnull(yfke,0)>0"
            adtMX.Fill(DsMain, myhashTab("DGRDDET5"))
            ' Mono's grid binds only the columns its table had when bound: bound again, it takes
            ' those the first fill added.
            dgvYFK.DataMember = "" : dgvYFK.DataMember = myhashTab("DGRDDET5")
        End If
    End Sub
End Class
