Imports SqlOleDb
Imports JalsaVio.sysUtils

Public Class ufrmBill
    ''' <summary>
    ''' Shown and both buttons branch on this flag: 0 fills the form for a new bill, and 1 shows an
    ''' existing bill so it can be voided.
    ''' </summary>
    Private blISNEW As Integer = 0 '新增标志[ 0-新增 1-作废 ]
    ''' <summary>
    ''' Used only as the fallback for vZHID when vZHID is zero or negative at Shown time.
    ''' </summary>
    Private intITEM As Long = 0 '明细ID
    Private intZHID As Long = 0 '关联ID
    ''' <summary>
    ''' Despite the prefix it holds a Long; in void mode it selects the bill that Shown loads, and
    ''' after Button1 saves it receives the new SYSBH so that Button2 voids that record.
    ''' </summary>
    Private strSYSBH As Long = 0 '作废的主键编号
    ''' <summary>
    ''' Copied into txtYER only in new mode.
    ''' </summary>
    Private strMONTH As String = ""

    '新增标志[ 0-新增 1-作废 ]
    Public Property vISNEW() As Integer
        Get
            Return blISNEW
        End Get
        Set(ByVal value As Integer)
            ' Shown reads these properties once, so they must be set before the form is shown;
            ' each setter also repaints the form through Refresh.
            blISNEW = value
            Me.Refresh()
        End Set
    End Property

    '明细ID
    Public Property vITEMID() As Long
        Get
            Return intITEM
        End Get
        Set(ByVal value As Long)
            intITEM = value
            Me.Refresh()
        End Set
    End Property

    '关联ID
    Public Property vZHID() As Long
        Get
            Return intZHID
        End Get
        Set(ByVal value As Long)
            intZHID = value
            Me.Refresh()
        End Set
    End Property

    '作废的主键编号
    Public Property vSYSBH() As Long
        Get
            Return strSYSBH
        End Get
        Set(ByVal value As Long)
            strSYSBH = value
            Me.Refresh()
        End Set
    End Property

    '结算月份
    Public Property vMONTH() As String
        Get
            Return strMONTH
        End Get
        Set(ByVal value As String)
            strMONTH = value
            Me.Refresh()
        End Set
    End Property

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        ' closeAll(Me) runs before the form itself is closed.
        closeAll(Me)
        Me.Close()

    End Sub

    Private Sub ufrmBill_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim strSQL As String = ""

        ' Example: vZHID 0 and vITEMID 57 make vZHID 57; this value filters the query below and is
        ' later saved as CFGH.
        vZHID = IIf(vZHID <= 0, vITEMID, vZHID) '关联

        ' Returns the employee balance rows from vTBYSMONEYYE, left-joined to TBRSQJD settlement
        ' rows with LEFTDAY 1 and SYSBH equal to vSYSBH; the join key is E3 when it is positive,
        ' else ITEMID, and it is matched against CFGH.
        strSQL = "SELECT a.EMPID,a.EMPNAM,a.BMID,a.BMNAM,a.HSTYP,CAST(ISNULL(a.DAT11234,0) AS FLOAT) DAT11234,CAST(ISNULL(a.DAT21234,0) AS FLOAT) DAT21234, "
        strSQL += "b.DJNO,b.YER,b.DAT,CAST(ISNULL(b.KC1,0) AS FLOAT) KC1,CAST(ISNULL(b.KC2,0) AS FLOAT) KC2,CAST(ISNULL(b.ISJ,0) AS FLOAT) ISJ,CAST(ISNULL(b.FK,0) AS FLOAT) FK,CAST(ISNULL(b.DG,0) AS FLOAT) DG, "
        strSQL += "b.MEMO,b.CRTGH,b.CRTNAM,b.CRTDAT,b.SHNAM,b.SHDAT,b.SHZT,b.NR "
        ' The "0" placed before each number only pads the literal: vSYSBH 12 becomes 012, which
        ' SQL still reads as 12.
        strSQL += "FROM vTBYSMONEYYE a LEFT JOIN (SELECT * FROM TBRSQJD WHERE ISNULL(LEFTDAY,0)=1 AND SYSBH=0" + vSYSBH.ToString().Trim() + " ) b ON (CASE WHEN ISNULL(a.E3,0)<=0 THEN a.ITEMID ELSE a.E3 END)=b.CFGH "
        strSQL += "WHERE (a.ITEMID=0" + vZHID.ToString() + " OR a.E3=0" + vZHID.ToString() + ")"
        ExecSQL(strSQL, True, pubRead1, True, pubComm1)
        ' If several rows match, each one overwrites the boxes, so the last row wins; if none
        ' match, the boxes keep their current text.
        While pubRead1.Read
            txtBM.Text = readValue(pubRead1("BMNAM"), "")
            txtBMH.Text = readValue(pubRead1("BMID"), "")
            txtEMPID.Text = readValue(pubRead1("EMPID"), "")
            txtNAM.Text = readValue(pubRead1("EMPNAM"), "")
            txtHSTYP.Text = readValue(pubRead1("HSTYP"), "")

            txtDat.Text = readValue(pubRead1("DAT"), "")

            ' In new mode the amounts come from the view's DAT11234/DAT21234 balances, and in void
            ' mode from the saved KC1/KC2; an empty result becomes "0" either way.
            txt11234.Text = readValue(pubRead1("KC1"), "")
            txt11234.Text = IIf(vISNEW = 0, readValue(pubRead1("DAT11234"), ""), txt11234.Text)
            txt11234.Text = IIf(txt11234.Text = "", "0", txt11234.Text.Trim)
            txt15678.Text = readValue(pubRead1("KC2"), "")
            txt15678.Text = IIf(vISNEW = 0, readValue(pubRead1("DAT21234"), ""), txt15678.Text)
            txt15678.Text = IIf(txt15678.Text = "", "0", txt15678.Text.Trim)
            txtBH.Text = readValue(pubRead1("DJNO"), "")
            txtYER.Text = readValue(pubRead1("YER"), "")

            txtISJ.Text = readValue(pubRead1("ISJ"), "")
            txtFK.Text = readValue(pubRead1("FK"), "")
            txtDG.Text = readValue(pubRead1("DG"), "")

            txtMemo.Text = readValue(pubRead1("MEMO"), "")
            txtCRTGH.Text = readValue(pubRead1("CRTGH"), "")
            txtCRTNAM.Text = readValue(pubRead1("CRTNAM"), "")
            txtCRTDAT.Text = readValue(pubRead1("CRTDAT"), "")

            txtSHNAM.Text = readValue(pubRead1("SHNAM"), "")
            txtSHDAT.Text = readValue(pubRead1("SHDAT"), "")
            txtSHZT.Text = readValue(pubRead1("SHZT"), "")
            txtNR.Text = readValue(pubRead1("NR"), "")
        End While

        '新增
        If vISNEW = 0 Then
            ' New mode replaces any loaded bill fields with the chosen month, today's date and the
            ' first CFNAM item.
            txtYER.Text = vMONTH
            txtBH.Text = "" '编码为空可随时生成
            txtDat.Text = Format(Date.Today, "yyyy-MM-dd")
            txtCFNAM.SelectedIndex = IIf(txtCFNAM.Items.Count > 0, 0, txtCFNAM.SelectedIndex)

            '结算单号
            strSQL = readValue(getFieldValue("TBRSQJD", "max(right(DJNO,4))", "where ((left(DJNO,6)='JS'+right(left(replace(convert(varchar(20),getdate(),23),'-',''),6),4)) and isnull(LEFTDAY,0)=1)"), "")
            strSQL = IIf(strSQL = "", "0", strSQL).ToString().Trim()
            strSQL = Replace("0000" + (Convert.ToInt32(strSQL) + 1).ToString().Trim(), " ", "")
            strSQL = strSQL.Substring(strSQL.Length - 4, 4)
            ' Format "yy-MM-dd" with the dashes removed gives yyMMdd, so Substring(0, 4) keeps
            ' yyMM.
            strSQL = "JS" + Format(Today.Date, "yy-MM-dd").Replace("-", "").Substring(0, 4) + strSQL
            strSQL = strSQL.Replace(" ", "")
            txtBH.Text = strSQL

            ' The creator fields come from the logged-in user, and the status shows unreviewed
            ' until the bill is saved.
            txtCRTGH.Text = pubEmpNo
            txtCRTNAM.Text = pubEmpNam
            txtCRTDAT.Text = Format(Today, "yyyy-MM-dd") + " " + TimeOfDay.ToLongTimeString.Trim()   '制单日期
            txtSHZT.Text = "未审核"
            txtSYSBH.Text = "0"
            Me.Text = readValue("新增结算单-[出纳]", ShowTyp)

        ElseIf vISNEW = 1 Then '作废
            ' Void mode keeps the amounts as loaded and shows the key of the bill being voided.
            txtSYSBH.Text = vSYSBH '作废
            Me.Text = readValue("结算单作废-[出纳]", ShowTyp)
        End If

        '新增时
        Button1.Enabled = (vISNEW = 0) And (IIf(txtHSTYP.Text = "A", False, True))
        '作废按钮可用
        Button2.Enabled = (Not Button1.Enabled) And (IIf(txtHSTYP.Text = "A", False, True))
        ' The next two lines test txtDG.Enabled after this line has set it, so txtFK and txtISJ
        ' follow txtDG's result.
        txtDG.Enabled = IIf(txtDG.Enabled = True And IIf(txtHSTYP.Text = "A", False, True) = True, True, False)
        txtFK.Enabled = IIf(txtDG.Enabled = True And IIf(txtHSTYP.Text = "A", False, True) = True, True, False)
        txtISJ.Enabled = IIf(txtDG.Enabled = True And IIf(txtHSTYP.Text = "A", False, True) = True, True, False)

        ' Runs in both modes, so void mode also ends with the first CFNAM item selected.
        txtCFNAM.SelectedIndex = 0
        txtISJ.Focus()
        txtISJ.SelectAll()
    End Sub

    ''' <summary>
    ''' Shared filter for the three amount boxes: it allows digits, backspace, one "." and one "-",
    ''' and rejects every other key; a space trims to "" and is therefore rejected.
    ''' </summary>
    Friend Shared Sub txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtISJ.KeyPress, txtFK.KeyPress, txtDG.KeyPress

        ' The dot and minus checks look only for an existing occurrence, so "-" may be typed at
        ' any position as long as none is present yet.
        If e.KeyChar.ToString.Trim = "." And CType(sender, System.Windows.Forms.TextBox).Text.IndexOf(".") >= 0 Then '只允许输入一个小数点
            e.Handled = True
        ElseIf e.KeyChar.ToString.Trim = "-" And CType(sender, System.Windows.Forms.TextBox).Text.IndexOf("-") >= 0 Then  '只允许输入一个负号
            e.Handled = True
        ElseIf IsNumeric(e.KeyChar) = True Or e.KeyChar.ToString.Trim = "." Or e.KeyChar = vbBack Or (e.KeyChar.ToString.Trim = "-") Then '可输数字，小数点，以及退格符
            e.Handled = False
        Else
            e.Handled = True
        End If


    End Sub

    Private Sub pnlBottom_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlBottom.Paint

    End Sub

    '此按钮只因为添加完明细之后出纳需要审核，显示多出来的，原“存储并关闭”按钮
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim parEmpno As OleDbParameter
        Dim parPno As OleDbParameter
        Dim parStr As OleDbParameter
        ' These names are reused: here they hold DG, FK and the KC2 balance, and later the
        ' employee number, bill number and SQL text.
        Dim strEmpno As String = Convert.ToString(IIf(txtDG.Text.Trim = "", "0", txtDG.Text.Trim))
        Dim strYE As String = Convert.ToString(IIf(txtFK.Text.Trim = "", "0", txtFK.Text.Trim))
        Dim strHSJE As String = Convert.ToString(IIf(txt15678.Text = "", "0", txt15678.Text.Trim))
        Dim intIDX As Integer

        '金额
        If Convert.ToDouble(strHSJE) < (Val(strYE) + Val(strEmpno)) Then
            If MsgBox(readValue("(支付+抵扣)金额大于未支付报销金额!!是否继续?", ShowTyp), MsgBoxStyle.YesNo, readValue("警告", ShowTyp)) = MsgBoxResult.No Then
                Exit Sub
            End If
        ElseIf Convert.ToDouble(strHSJE) > (Val(strYE) + Val(strEmpno)) Then
            If MsgBox(readValue("(支付+抵扣)金额小于未支付报销金额!!是否继续?", ShowTyp), MsgBoxStyle.YesNo, readValue("警告", ShowTyp)) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        strEmpno = ""
        strYE = ""
        strHSJE = ""

        '出纳工号
        strYE = readValue(getFieldValue("EMPLOYEES", "員工編號", " WHERE SYSBH=0" + txtEMPID.Text), "")

        ' If the shown bill number already exists, new mode regenerates it with the same rule as
        ' Shown, so a number taken since the form opened is replaced before inserting.
        strHSJE = readValue(getFieldValue("TBRSQJD", "DJNO", " WHERE DJNO=N" + AddYh(txtBH.Text, 3)), "")
        '新增时，预防并发时，计算数据库没保存数据，单号重复，防止单号重复
        If strHSJE <> "" And vISNEW = 0 Then '生成待保存的记录的结算单号
            strHSJE = readValue(getFieldValue("TBRSQJD", "MAX(RIGHT(DJNO,4))", "WHERE ((LEFT(DJNO,6)='JS'+right(left(replace(convert(varchar(20),getdate(),23),'-',''),6),4)) and isnull(LEFTDAY,0)=1)"), "")
            strHSJE = IIf(strHSJE = "", "0", strHSJE).ToString().Trim()
            strHSJE = Replace("0000" + (Convert.ToInt32(strHSJE) + 1).ToString().Trim(), " ", "")
            strHSJE = strHSJE.Substring(strHSJE.Length - 4, 4)
            strHSJE = "JS" + Format(Today.Date, "yy-MM-dd").Replace("-", "").Substring(0, 4) + strHSJE
            strHSJE = strHSJE.Replace(" ", "")
            txtBH.Text = strHSJE
        End If

        ' The new key is MAX(SYSBH)+1, so an empty table gives 1.
        strEmpno = readValue(getFieldValue("TBRSQJD", "MAX(SYSBH)", " WHERE 1=1"), "")
        strEmpno = IIf(strEmpno = "", "0", strEmpno)
        intIDX = Convert.ToInt32(strEmpno) + 1
        strEmpno = intIDX.ToString.Trim
        ' The column list and VALUES must stay in the same order. LEFTDAY is written as 1 and CFGH
        ' as vZHID, matching the filter and join in Shown; the current user is recorded as
        ' reviewer with status 已审核, and EXP1 receives HSTYP.
        strHSJE = "INSERT INTO TBRSQJD (SYSBH,YER,DJNO,CFNAM,DAT,GH,NAM,ZW,EMPID,BM,BMH,ISJ,FK,DG,"
        strHSJE += "QT,FKLB,CFGH,LEFTDAY,KC1,KC2,MEMO,CRTGH,CRTNAM,CRTDAT,SHGH,SHNAM,SHDAT,SHZT,"
        strHSJE += "SHJG,QRJG,LDJG,EXP1,NR) "
        ' The "N" before quoted text makes Unicode literals; ISJ passes through Val and Str, so
        ' "12.5x" is stored as 12.5.
        strHSJE += "VALUES( 0" + strEmpno + "," _
                + AddYh(txtYER.Text.Trim, 3) + "," _
                + AddYh(txtBH.Text.Trim, 3) + ",N" _
                + AddYh(txtCFNAM.Text.Trim, 3) + "," _
                + AddYh(txtDat.Text.Trim, 3) + "," _
                + AddYh(strYE.Trim, 3) + ",N" _
                + AddYh(txtNAM.Text.Trim, 3) + ",N'',0" + txtEMPID.Text.Trim + "," _
                + AddYh(txtBM.Text.Trim, 3) + ",0" + txtBMH.Text.Trim + ",0" + Str(Val(txtISJ.Text.Trim)).Trim + ",0" + txtFK.Text.Trim + "," _
                + "0" + txtDG.Text.Trim + ",N'',N'',0" + vZHID.ToString().Trim + ",1,0" + txt11234.Text.Trim + ",0" + txt15678.Text.Trim + "," _
                + "N" + AddYh(txtMemo.Text.Trim, 3) + "," _
                + AddYh(txtCRTGH.Text.Trim, 3) + ",N" _
                + AddYh(txtCRTNAM.Text.Trim, 3) + "," _
                + AddYh(txtCRTDAT.Text.Trim, 3) + "," _
                + AddYh(pubEmpNo, 3) + ",N" _
                + AddYh(pubEmpNam, 3) + "," _
                + AddYh(Format(Date.Today, "yyyy-MM-dd"), 3) + ",N" _
                + AddYh("已审核", 3) + ",1," _
                + "0,0," + AddYh(txtHSTYP.Text.Trim, 3) + ",N" + AddYh(txtNR.Text.Trim, 3) + ") "

        ExecSQL(strHSJE, False, pubRead2, True, pubComm2)

        ' Storing the new key here lets Button2 void the record just saved without reloading the
        ' form.
        txtSYSBH.Text = strEmpno
        vSYSBH = intIDX

        '审核
        parEmpno = New OleDbParameter
        parPno = New OleDbParameter
        parStr = New OleDbParameter

        parEmpno.ParameterName = "@did"
        parEmpno.Size = 20
        parEmpno.OleDbType = SqlOleDb.OleDbType.BigInt
        parEmpno.Direction = ParameterDirection.Input
        parEmpno.Value = strEmpno

        parPno.ParameterName = "@pno"
        parPno.Size = 20
        parPno.OleDbType = SqlOleDb.OleDbType.VarChar
        parPno.Direction = ParameterDirection.Input
        parPno.Value = txtBH.Text.Trim

        parStr.ParameterName = "@str"
        parStr.Size = 30
        parStr.OleDbType = SqlOleDb.OleDbType.VarChar
        parStr.Direction = ParameterDirection.Output
        parStr.Value = ""

        exeProc("spChk1_JSSQ", False, parEmpno, parPno, parStr)
        ' The output is read from pubComm1's parameters; an empty message enables Void below.
        strHSJE = readValue(pubComm1.Parameters("@str").Value, "")

        '=========================================================================
        Button1.Enabled = False
        '作废按钮可用
        Button2.Enabled = (strHSJE = "")
        ' Amounts are locked after saving so the screen stays consistent with the inserted row.
        txtDG.ReadOnly = True
        txtFK.ReadOnly = True
        txtISJ.ReadOnly = True

    End Sub

    ''' <summary>
    ''' Voids the bill keyed by vSYSBH, which is set either before showing in void mode or by
    ''' Button1 after a save.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim parEmpno As OleDbParameter
        Dim parPno As OleDbParameter
        Dim parStr As OleDbParameter
        Dim strEmpno As String = ""

        '审核作废
        parEmpno = New OleDbParameter
        parPno = New OleDbParameter
        parStr = New OleDbParameter

        parEmpno.ParameterName = "@did"
        parEmpno.Size = 20
        parEmpno.OleDbType = SqlOleDb.OleDbType.BigInt
        parEmpno.Direction = ParameterDirection.Input
        parEmpno.Value = vSYSBH

        parPno.ParameterName = "@pno"
        parPno.Size = 20
        parPno.OleDbType = SqlOleDb.OleDbType.VarChar
        parPno.Direction = ParameterDirection.Input
        parPno.Value = txtBH.Text.Trim

        parStr.ParameterName = "@str"
        parStr.Size = 30
        parStr.OleDbType = SqlOleDb.OleDbType.VarChar
        parStr.Direction = ParameterDirection.Output
        parStr.Value = ""

        ' spChk2_JSSQ takes the same parameter layout as spChk1_JSSQ; a non-empty @str is shown as
        ' a warning and leaves the buttons unchanged.
        exeProc("spChk2_JSSQ", False, parEmpno, parPno, parStr)
        strEmpno = readValue(pubComm1.Parameters("@str").Value, "")
        If strEmpno <> "" Then
            MsgBox(strEmpno, MsgBoxStyle.Exclamation, readValue("警告", ShowTyp))
            Exit Sub
        End If

        '========================================================================
        Button1.Enabled = False
        Button2.Enabled = False

    End Sub
End Class
