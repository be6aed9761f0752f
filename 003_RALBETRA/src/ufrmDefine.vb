Imports JalsaVio
Imports JalsaVio.sysUtils
Public Class ufrmDefine
    Inherits ufrmMore

    ''' <summary>
    ''' Calls the base add first, then fills the creator fields with the current employee number and
    ''' name and a timestamp made of today's date as yyyy-MM-dd, one space, and the trimmed long
    ''' time string; focus then goes to txtBH. It returns True whatever the base call returned.
    ''' </summary>
    Friend Overrides Function oAddData() As Boolean
        Dim res As Boolean

        res = MyBase.oAddData

        TextBox38.Text = pubEmpNo   '創建用戶
        TextBox37.Text = pubEmpNam   '創建用戶 
        TextBox36.Text = Format(Date.Today, "yyyy-MM-dd") & " " & TimeOfDay.ToLongTimeString().Trim

        txtBH.Focus()

        Return True
    End Function
    Private Sub ufrmDefine_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
    ''' <summary>
    ''' Refresh calls the Load handler directly with no sender or arguments, so a refresh does
    ''' exactly what that handler does.
    ''' </summary>
    Friend Overrides Function oRefresh() As Boolean
        '刷新界面
        ufrmDefine_Load(Nothing, Nothing)
        Return True
    End Function
    ''' <summary>
    ''' Report names and report file names are cleared before printing is handed to the base, and
    ''' the base is given 10 whatever intStart holds.
    ''' </summary>
    Friend Overrides Function oPrtData(Optional ByVal intStart As Integer = 10) As Boolean
        '设置报表
        edtForm.repNam1 = ""   '报表名称
        edtForm.repNam2 = ""   '报表名称 
        edtForm.repfileNam1 = ""   '报表文件名
        edtForm.repfileNam2 = ""   '报表文件名
        MyBase.oPrtData(10)
        Return True
    End Function
    ''' <summary>
    ''' Builds the browse filter in edtForm.Buildwhe. It starts as "(1=1)" so that the keyword part
    ''' and the date part can each be appended as " and (...)" without checking whether a clause
    ''' came first.
    ''' </summary>
    Friend Overrides Function oInitData() As Boolean
        Dim StrWhe As String = ""
        '记录设置
        edtForm.FormKind = 3      '0为多表面板 1为双表面板 2为单标画面 3为文件树
        edtForm.MultiChkBox = False  '多选checkbox是否可用
        edtForm.StrbhControl = txtBH  '编辑区的主控制件
        '设置编辑控制件 
        edtForm.EditContain1 = TabPage2
        edtForm.EditContain2 = pnlDettop
        edtForm.EditContain3 = pnlDetbottom
        '杂项设置
        edtForm.PrintRepName = ""
        '主表设置
        edtForm.MainAdpt = adtMain  'adtMain
        edtForm.Mainds = DsMain     'dsMain
        edtForm.Mainsel = "*"

        edtForm.Buildwhe = "(1=1)"

        '组织查询条件
        If Not TextBox1.Text.Trim = "" Then
            ' Each search field named under ZD1 to ZD5 in myhashTab that is not empty adds " or
            ' (field like N...)" with the trimmed keyword wrapped in % on both sides. For example,
            ' with ZD1 = A, ZD2 = B and the rest empty, StrWhe becomes " or (A like ...) or (B
            ' like ...)".
            StrWhe = StrWhe & returnStr(Not myhashTab("ZD1").ToString = "", " or (" & myhashTab("ZD1").ToString().Trim & " like N" & sysUtils.AddYh("%" & TextBox1.Text.Trim() & "%", 3) & ")", "")
            StrWhe = StrWhe & returnStr(Not myhashTab("ZD2").ToString = "", " or (" & myhashTab("ZD2").ToString().Trim & " like N" & sysUtils.AddYh("%" & TextBox1.Text.Trim() & "%", 3) & ")", "")
            StrWhe = StrWhe & returnStr(Not myhashTab("ZD3").ToString = "", " or (" & myhashTab("ZD3").ToString().Trim & " like N" & sysUtils.AddYh("%" & TextBox1.Text.Trim() & "%", 3) & ")", "")
            StrWhe = StrWhe & returnStr(Not myhashTab("ZD4").ToString = "", " or (" & myhashTab("ZD4").ToString().Trim & " like N" & sysUtils.AddYh("%" & TextBox1.Text.Trim() & "%", 3) & ")", "")
            StrWhe = StrWhe & returnStr(Not myhashTab("ZD5").ToString().Trim = "", " or (" & myhashTab("ZD5").ToString().Trim & " like N" & sysUtils.AddYh("%" & TextBox1.Text.Trim() & "%", 3) & ")", "")

            '掐头
            If Not StrWhe.Trim = "" Then StrWhe = StrWhe.Substring(3, StrWhe.Length - 3)
        End If
        ' The Substring(3) above removes the leading " or" of the first clause. The group is then
        ' ANDed on, giving "(1=1) and ( (A like ...) or (B like ...))"; if no search field is set,
        ' nothing is added.
        edtForm.Buildwhe = edtForm.Buildwhe & returnStr(StrWhe.Trim = "", "", " and (" & StrWhe & ")")

        '造日期限定
        StrWhe = ""
        ' The date range is applied only when chkDat is ticked and a date field is named under
        ' MASTDAT. BETWEEN includes both the dat1 and dat2 values.
        If chkDat.Checked And Not myhashTab("MASTDAT").ToString = "" Then
            StrWhe = "(" & myhashTab("MASTDAT").ToString().Trim & " between " & sysUtils.AddYh(dat1.Text, 3) & " and "
            StrWhe = StrWhe & sysUtils.AddYh(dat2.Text, 3) & ")"
        End If
        ' StrWhe was reset to "" before the date part, so the keyword clauses are not appended a
        ' second time here.
        edtForm.Buildwhe = edtForm.Buildwhe & returnStr(StrWhe.Trim = "", "", " and (" & StrWhe & ")")

        '记录排序
        edtForm.Buildord = myhashTab("ORDERPX")

        ' The detail grid and its adapter are assigned here, along with selZD1 below.
        grdEdit1 = dgvMain  '明細主控表格
        adtEdit1 = adtMX1   '明細數據表

        selZD1 = "*"

        ' The base call comes after every edtForm and detail setting above, so all of them are
        ' already in place when it runs.
        MyBase.oInitData()
        Return True
    End Function
    ''' <summary>
    ''' Returns False without calling the base, so a delete is always refused on this form.
    ''' </summary>
    Friend Overrides Function oDelData() As Boolean
        '删除数据
        Return False    ''系统默认不允许删除
    End Function
    ''' <summary>
    ''' txtBH is tested after trimming, but txtLPMC is tested as typed; either one empty shows a
    ''' message and nothing is saved.
    ''' </summary>
    Friend Overrides Function oSavData() As Boolean
        Dim res As Boolean, tmprow As DataRow   '標記是 更新 還是 新加 一筆, True 代表新加
        '保存数据
        If txtBH.Text.Trim = "" Or txtLPMC.Text = "" Then
            MsgBox(readValue("不能执行此项操作！", ShowTyp))
            Return False
        End If

        ' Rows.Find looks up lbSysbh by the table's primary key. res is True when a row already
        ' exists, meaning an update, and False for a new row.
        tmprow = edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Rows.Find(lbSysbh.Text.Trim)
        res = Not tmprow Is Nothing

        If Not res Then
            tmprow = edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).NewRow
        Else
            ' An existing row is edited between BeginEdit and EndEdit. A new row is only added to
            ' the table after its fields are set.
            tmprow.BeginEdit()
        End If

        '设置赋值 
        tmprow("SYSBH") = lbSysbh.Text.Trim
        tmprow("料品編號") = txtBH.Text.Trim

        If Not res Then
            edtForm.Mainds.Tables(myhashTab("MASTTAB")).Rows.Add(tmprow)
        Else
            tmprow.EndEdit()
        End If
        ' The adapter writes the pending changes of the MASTTAB table. AcceptChanges then marks
        ' those rows unchanged, so the next save does not send them again.
        edtForm.MainAdpt.Update(edtForm.Mainds, myhashTab("MASTTAB"))

        edtForm.Mainds.Tables(myhashTab("MASTTAB")).AcceptChanges()

        ' The base save runs only after this form's own row has been written.
        Return MyBase.oSavData()
    End Function
    ''' <summary>
    ''' Form.Shown fires only the first time the form is displayed, so the initial filter is set up
    ''' and the two grid handlers are attached once. TextBox6 starts at "1" because savMat divides
    ''' by it.
    ''' </summary>
    Private Sub ufrmDefine_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Call oInitData()
        TextBox6.Text = "1"
        chkRat.Visible = False

        ' Maps the bound Boolean values onto the checkbox cells. TMPUP's indeterminate value is
        ' Nothing, while ISGRP, PRT and MRP treat indeterminate as False.
        CType(Me.dgvMain.Columns("TMPUP"), DataGridViewCheckBoxColumn).TrueValue = True
        CType(Me.dgvMain.Columns("TMPUP"), DataGridViewCheckBoxColumn).FalseValue = False

        With CType(dgvMain.Columns("TMPUP"), DataGridViewCheckBoxColumn)
            '这是指，检查当前要编辑的格子它的值是什么值的时候，让它恢复；当然也可以是 Null
            .IndeterminateValue = Nothing
        End With

        With CType(dgvMain.Columns("ISGRP"), DataGridViewCheckBoxColumn)
            '这是指，检查当前要编辑的格子它的值是什么值的时候，让它恢复；当然也可以是 Null
            .TrueValue = True
            .FalseValue = False
            .IndeterminateValue = False
        End With


        With CType(dgvMain.Columns("PRT"), DataGridViewCheckBoxColumn)
            '这是指，检查当前要编辑的格子它的值是什么值的时候，让它恢复；当然也可以是 Null

            .TrueValue = True
            .FalseValue = False
            .IndeterminateValue = False

        End With
        With CType(dgvMain.Columns("MRP"), DataGridViewCheckBoxColumn)
            '这是指，检查当前要编辑的格子它的值是什么值的时候，让它恢复；当然也可以是 Null

            .TrueValue = True
            .FalseValue = False
            .IndeterminateValue = False

        End With
        AddHandler Me.dgvMain.EditingControlShowing, AddressOf Me.colEditingControlShowing

        AddHandler Me.dgvMain.CellValidating, AddressOf Me.colCellValidating
        dat.BringToFront()
    End Sub

    ''' <summary>
    ''' Puts focus back on TextBox3 with its text selected; btnAddlp2 clicks this button after
    ''' adding a line.
    ''' </summary>
    Private Sub btnAddlp1_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddlp1.Click
        TextBox3.Focus()
        TextBox3.SelectAll()
    End Sub

    ''' <summary>
    ''' Adds one material line to D1. A product (lbSysbh) and a material (lbPH) must be chosen, and
    ''' a PH already present in D1 is rejected. Every exit path calls closeAll after the showCursor
    ''' call.
    ''' </summary>
    Private Sub btnAddlp2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddlp2.Click
        Dim tmprow As Object
        '第一步
        showCursor(Me)
        If lbSysbh.Text = "0" Or lbSysbh.Text = "" Then
            MsgBox(readValue("先在浏览面板中选择成品！", ShowTyp))
            Call closeAll(Me)
            Exit Sub
        End If
        If lbPH.Text.Trim = "0" Or lbPH.Text.Trim = "" Then
            MsgBox(readValue("先选择材料！", ShowTyp))
            Call closeAll(Me)
            Exit Sub
        End If

        For Each tmprow In edtForm.Mainds.Tables("D1").Rows
            ' tmprow is declared As Object, so item access and the comparison here are late-bound.
            If tmprow.item("PH") = lbPH.Text Then
                MsgBox(readValue("不要重复录入！", ShowTyp))
                Call closeAll(Me)
                Exit Sub
            End If
        Next

        '直接写数据
        Call savMat(edtForm.Mainds.Tables("D1"))
        ' The new row is only added to the in-memory D1 table; no adapter update happens in this
        ' handler.
        btnAddlp1.PerformClick()

        Call closeAll(Me)
    End Sub
    ''' <summary>
    ''' Derives the totals first. TextBox13 = TextBox14 × TextBox11 with three decimals, and
    ''' TextBox12 = TextBox13 ÷ TextBox6 with four decimals. A blank entry counts as 0, and a blank
    ''' divisor counts as 1. For example, 2.5 and 4 give "10.000", and with TextBox6 = 4 that gives
    ''' "2.5000".
    ''' </summary>
    Private Sub savMat(ByVal tabNam As DataTable)
        Dim row As DataRow
        TextBox13.Text = Format(CDbl(IIf(TextBox14.Text.Trim = "", "0", TextBox14.Text.Trim)) * CDbl(IIf(TextBox11.Text.Trim = "", "0", TextBox11.Text.Trim)), "0.000")
        TextBox12.Text = Format(CDbl(IIf(TextBox13.Text.Trim = "", "0", TextBox13.Text.Trim)) / CDbl(IIf(TextBox6.Text.Trim = "", "1", TextBox6.Text.Trim)), "0.0000")
        ' GRPUSRID and PID both take the selected product's lbSysbh, and NUMP38 and NUMFT copy
        ' NUM. RATE defaults to "0" when left blank.
        row = tabNam.NewRow
        row("ISGRP") = False
        row("GRPUSRID") = lbSysbh.Text
        row("GRPID") = "0"
        row("PH") = lbPH.Text.Trim
        row("LL") = "10"
        row("XH") = "01"
        row("BH") = TextBox5.Text.Trim
        row("NAM") = TextBox8.Text.Trim
        row("GG") = TextBox7.Text.Trim
        row("BS") = TextBox6.Text.Trim
        row("NUM") = TextBox11.Text.Trim
        row("CNLB") = TextBox9.Text.Trim
        row("R") = 0
        row("J") = 0
        row("D") = 0
        row("MINNUM") = TextBox15.Text.Trim
        row("MAXNUM") = TextBox16.Text.Trim
        row("RATE") = returnStr(TextBox10.Text.Trim = "", "0", TextBox10.Text.Trim)
        row("TYP") = ""
        row("PRC") = 0
        row("PRT") = CheckBox2.Checked
        row("MRP") = CheckBox3.Checked
        row("NUMM") = 0
        row("NUMP38") = TextBox11.Text.Trim
        row("NUMFT") = TextBox11.Text.Trim
        row("MID") = "0"
        row("PID") = lbSysbh.Text
        row("TID") = "0"
        row("DZSIZE") = "0"
        row("TMPUP") = False
        tabNam.Rows.Add(row)

    End Sub

    ''' <summary>
    ''' Any edit to the code clears the name, type and unit boxes and resets lbPH to "0". A typed
    ''' code must be resolved again with Enter or Down before btnAddlp2 will accept it.
    ''' </summary>
    Private Sub TextBox5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        TextBox8.Text = ""
        TextBox7.Text = ""
        TextBox9.Text = ""
        lbPH.Text = "0"
    End Sub


    ''' <summary>
    ''' Enter or Down resolves the code through getValue; on a match it loads the price fields and
    ''' moves focus forward. Up moves focus back, and any exception is shown in a message box.
    ''' </summary>
    Private Sub TextBox5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        Try
            If e.KeyValue = Keys.Enter Or e.KeyValue = Keys.Down Then
                If getValue(TextBox5.Text.Trim) Then
                    ' Automatic pricing is requested only when the shared setting autogetprice is
                    ' "1".
                    Call getPrice(lbPH.Text.Trim, pubShareHash.Item("autogetprice") = "1")
                    Call SelectNextControl(sender, True, True, True, False)
                End If
            ElseIf e.KeyValue = Keys.Up Then
                '向上鍵
                Call SelectNextControl(sender, False, True, True, False)
            End If
        Catch ex As Exception
            MsgBox(readValue(ex.Message, ShowTyp))
        End Try
    End Sub
    ''' <summary>
    ''' Resets the price boxes to fixed values. Later, savMat multiplies TextBox14, and TextBox15
    ''' and TextBox16 become MINNUM and MAXNUM.
    ''' </summary>
    Private Function getPrice(ByVal strBH As String, ByVal blAuto As Boolean) As Boolean
        Dim StrPrcTab As String = "0"
        '取默认价格，只获取实际价格表
        TextBox12.Text = "0"
        TextBox13.Text = "0"
        TextBox15.Text = ""
        TextBox16.Text = "材料价格表"
        TextBox17.Text = "自动更新"
        TextBox14.Text = "0"
        TextBox14.Text = IIf(TextBox14.Text.Trim = "", "0", TextBox14.Text.Trim)

        Return True
    End Function
    ''' <summary>
    ''' Clears the material fields, then counts products whose code, name, EASYCODE or type matches
    ''' the text. More than one match opens a picker, exactly one is read directly, and zero or
    ''' blank input returns False.
    ''' </summary>
    Private Function getValue(ByVal strBH As String) As Boolean
        Dim pubStrTmp As String = "0"
        '条件限定
        TextBox8.Text = ""
        TextBox7.Text = ""
        TextBox9.Text = ""
        lbPH.Text = "0"
        If strBH.Trim = "" Then Return False
        pubStrTmp = getFieldValue("products", "count(料品名稱)", "where 料品編號 like N" & FormatLike(strBH.Trim) & " OR 料品名稱 like N" & FormatLike(strBH.Trim) & " or EASYCODE like N" & FormatLike(strBH.Trim) & " OR 產品類型 like N" & FormatLike(strBH.Trim))

        '有記錄，直接显示
        If CInt(pubStrTmp) > 1 Then
            ' The picker is given the same four match conditions. pubTempHash2 is cleared first so
            ' it holds only this dialog's picks; it is read from index 1, and when several rows
            ' are picked the last one fills the boxes. The result is True when at least one row
            ' was picked.
            Dim p1 As New ufrmShowtip

            p1.thisCheck = False
            p1.thisImport = True
            p1.thisCondition = True
            p1.thisFilter = ""
            p1.thisSql("料品編號 料品编号,料品名稱 料品名称,產品類型 产品类型,isnull(ZUNIT1,交易單位) 交易单位,sysbh", "(料品編號 like N" & FormatLike(strBH) & ") or (料品名稱 like N" & FormatLike(strBH) & ") or (產品類型 like N" & FormatLike(strBH) & ") or (EASYCODE like N" & FormatLike(strBH) & ")", "order by 料品編號") = "products"

            '多選
            p1.Tag = Me.Tag
            pubTempHash2.Clear()
            p1.ShowDialog()
            Dim row As DataGridViewRow
            Dim i As Integer
            For i = 1 To pubTempHash2.Count
                row = pubTempHash2(i)
                TextBox5.Text = row.Cells("料品编号").Value.ToString.Trim
                TextBox8.Text = row.Cells("料品名称").Value.ToString.Trim
                TextBox7.Text = row.Cells("产品类型").Value.ToString.Trim
                TextBox9.Text = row.Cells("交易单位").Value.ToString.Trim
                lbPH.Text = row.Cells("sysbh").Value.ToString.Trim
            Next

            Return pubTempHash2.Count >= 1
        ElseIf CInt(pubStrTmp) = 1 Then
            ' Column order in this query matches the boxes filled below, with the unit falling
            ' back to 交易單位 when ZUNIT1 is null. Success means lbPH is no longer "0".
            ExecSQL("select 料品編號,料品名稱,產品類型,isnull(ZUNIT1,交易單位),sysbh from products where (料品編號 like N" & FormatLike(strBH.Trim) & ") or (料品名稱 like N" & FormatLike(strBH) & ") or (產品類型 like N" & FormatLike(strBH) & ") or (EASYCODE like N" & FormatLike(strBH) & ")", True, pubRead1)

            While pubRead1.Read
                TextBox5.Text = readValue(pubRead1.GetValue(0), "").Trim
                TextBox8.Text = readValue(pubRead1.GetValue(1), "").Trim
                TextBox7.Text = readValue(pubRead1.GetValue(2), "").Trim
                TextBox9.Text = readValue(pubRead1.GetValue(3), "").Trim
                lbPH.Text = readValue(pubRead1.GetValue(4), "").Trim
            End While
            Return lbPH.Text.Trim <> "0"
        Else
            Return False
        End If
    End Function
    '得到具体客户编号

    Private Sub txtKHBH_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKHBH.DoubleClick
        '1基本信息 
        '10基础类别 
        '101XXXXXXX 工厂基础信息设置
        '1011XXXX 货品单位设置
        Dim pubFrmHelp As New ufrmShowtip

        ' Opens a customer picker limited to rows whose BLSTATE is 正常, ordered by customer number.
        pubFrmHelp.thisCheck = False
        pubFrmHelp.thisImport = True
        pubFrmHelp.thisCondition = True
        pubFrmHelp.thisFilter = ""
        pubFrmHelp.findModBH = "110100"

        pubFrmHelp.thisSql("客戶編號,客戶簡稱,客戶全稱,sysbh", "(1=1)  and (BLSTATE='正常') ", "order by 客戶編號") = "customers"
        '多選
        pubFrmHelp.Tag = Me.Tag
        pubTempHash2.Clear()
        pubFrmHelp.ShowDialog()
        ' The text is set to empty and the Tag to "0" before the picks are read, so a dialog
        ' closed without a choice leaves them that way. With several picks, the last one wins.
        txtKHBH.Text = ""
        txtKHBH.Tag = "0"
        Dim row As DataGridViewRow
        Dim i As Integer
        For i = 1 To pubTempHash2.Count
            row = pubTempHash2(i)
            txtKHBH.Text = row.Cells("客戶編號").Value.ToString.Trim
            txtKHBH.Tag = row.Cells("SYSBH").Value.ToString.Trim
        Next
    End Sub

    ''' <summary>
    ''' A double-click on the grid toggles pnlBom between shown and hidden.
    ''' </summary>
    Private Sub dgvMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvMain.DoubleClick
        pnlBom.Visible = Not pnlBom.Visible
    End Sub

    ' The number columns of the material lines (those of a numeric type in D1) are typed without
    ' the input method, and take only a number.
    Private Sub colEditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs)
        ' The D1 column is found through the grid column's DataPropertyName; a name not in D1
        ' gives Nothing and leaves the input method alone. The TypeCode range SByte to Decimal
        ' covers the integer types, Single, Double and Decimal.
        Dim dc As DataColumn = edtForm.Mainds.Tables("D1").Columns(dgvMain.CurrentCell.OwningColumn.DataPropertyName)
        e.Control.ImeMode = IIf(dc IsNot Nothing AndAlso Type.GetTypeCode(dc.DataType) >= TypeCode.SByte AndAlso Type.GetTypeCode(dc.DataType) <= TypeCode.Decimal, ImeMode.Disable, ImeMode.NoControl)
    End Sub

    ''' <summary>
    ''' Only numeric D1 columns are checked. A blank cell passes and "12.5" passes, but "abc" sets
    ''' Cancel, which keeps the user in the cell until the value is corrected.
    ''' </summary>
    Private Sub colCellValidating(ByVal sender As Object, ByVal e As DataGridViewCellValidatingEventArgs)
        Dim dc As DataColumn = edtForm.Mainds.Tables("D1").Columns(dgvMain.Columns(e.ColumnIndex).DataPropertyName)
        If dc Is Nothing OrElse Type.GetTypeCode(dc.DataType) < TypeCode.SByte OrElse Type.GetTypeCode(dc.DataType) > TypeCode.Decimal Then Exit Sub
        If readValue(e.FormattedValue, "").Trim <> "" And Not IsNumeric(e.FormattedValue) Then
            MsgBox(readValue("请输入数字！", ShowTyp))
            e.Cancel = True
        End If
    End Sub
End Class
