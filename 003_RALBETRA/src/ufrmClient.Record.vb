Imports JalsaVio.sysUtils
Imports SqlOleDb
Partial Public Class ufrmClient
    Inherits ufrmTabOne
    ''' <summary>
    ''' Validates the form, copies the controls into the master row, stamps the detail rows with the
    ''' system number and writes master then details through their adapters. Returns True only when
    ''' all three updates run without an exception.
    ''' </summary>
    Friend Overrides Function oSavData() As Boolean


        ' The five required fields are checked trimmed, so a box holding only spaces counts as
        ' empty and the save stops before any row is touched.
        If txtBH.Text.Trim = "" Or txtJC.Text.Trim = "" Or _
          TextBox2.Text.Trim = "" Or TextBox9.Text.Trim = "" Or TextBox10.Text.Trim = "" Then
            MsgBox(readValue("客户编号、名称、简称、电话、传真必填！", ShowTyp), MsgBoxStyle.OkOnly)
            Return False
        End If

        Dim vCheck As Boolean
        Dim vCurRow As DataRow
        ' Rows.Find matches the trimmed system number against the master table's primary key, so
        ' the table must have one. A found row means an edit, Nothing means a new record.
        vCurRow = edtForm.Mainds.Tables(myhashTab.Item("MASTTAB").ToString.Trim).Rows.Find(lbSysbh.Text.Trim)
        vCheck = vCurRow Is Nothing = False
        ' The number check and the phone/fax duplicate check run only for new records; edits go
        ' straight to BeginEdit.
        If vCheck = False Then
            ' Asks the database, not the loaded DataSet, whether the number shown in
            ' edtForm.StrbhControl is already used as a master key. An empty result means the
            ' number is free.
            Dim NOID As String = readValue(getFieldValue(myhashTab.Item("MASTTAB").ToString.Trim, _
                                      myhashTab.Item("MASTKEYSTR").ToString.Trim, _
                                      " where " & myhashTab.Item("MASTKEYSTR").ToString.Trim & "=N" & AddYh(edtForm.StrbhControl.Text.Trim, 3)), "")
            ' With AUTOBH other than "1" the user must change the number by hand. With AUTOBH "1"
            ' a fresh number from GetNewNO replaces txtBH and the save continues.
            If NOID.Trim <> "" And myhashTab.Item("AUTOBH") <> "1" Then
                MsgBox(readValue("此编号现在已经存在，请手动将编号上调之后再保存！", ShowTyp), MsgBoxStyle.OkOnly, readValue("提醒", ShowTyp))
                Return False
            ElseIf NOID.Trim <> "" And myhashTab.Item("AUTOBH") = "1" Then
                '变更编号
                txtBH.Text = edtForm.GetNewNO(4)
            End If
            ' A new customer is refused when any existing master row has the same phone or the
            ' same fax. Both boxes are non-blank here because of the required-field check above.
            NOID = readValue(getFieldValue(myhashTab.Item("MASTTAB").ToString.Trim, myhashTab.Item("MASTKEYSTR").ToString.Trim, " where 電話=N" & AddYh(TextBox9.Text.Trim, 3) & " or 傳真=N" & AddYh(TextBox10.Text.Trim, 3)), "")
            If NOID <> "" Then
                MsgBox(readValue("客户档案中相同电话号码或传真号码的资料已经存在，不能重复建档！", ShowTyp), MsgBoxStyle.OkOnly, readValue("提醒", ShowTyp))
                Return False
            End If

            ' NewRow only builds a row with the table's schema. The row joins the table later,
            ' after every column is filled, through Rows.Add.
            vCurRow = edtForm.Mainds.Tables(myhashTab.Item("MASTTAB").ToString.Trim).NewRow

        Else
            ' BeginEdit holds the field changes as one edit, which EndEdit below commits after all
            ' columns are set.
            vCurRow.BeginEdit()
        End If

        vCurRow("SYSBH") = lbSysbh.Text.Trim()
        vCurRow("客戶編號") = txtBH.Text.Trim
        vCurRow("客戶代號") = TextBox6.Text.Trim
        vCurRow("客戶簡稱") = txtJC.Text.Trim
        vCurRow("客戶全稱") = TextBox2.Text.Trim
        vCurRow("客戶英名") = TextBox5.Text.Trim
        vCurRow("統一編號") = TextBox7.Text.Trim
        vCurRow("聯絡人") = textbox8.Text.Trim
        vCurRow("電話") = TextBox9.Text.Trim
        vCurRow("財務聯絡人") = textbox11.Text.Trim
        vCurRow("財務電話") = TextBox12.Text.Trim
        vCurRow("傳真") = TextBox10.Text.Trim
        vCurRow("公司地址") = TextBox13.Text.Trim
        vCurRow("送貨地址") = TextBox14.Text.Trim
        vCurRow("開始日期") = TextBox15.Text.Trim
        vCurRow("SR") = TextBox3.Text.Trim
        vCurRow("SR名稱") = TextBox23.Text.Trim
        ' This column is assigned again further down from txtXYNAM, and that later assignment is
        ' the value kept.
        vCurRow("理貨組") = ""
        vCurRow("變更瓦數") = txtKHLB.Text
        vCurRow("幣別") = TextBox17.Text.Trim
        vCurRow("BBNAM") = ComboBox1.Text.Trim
        vCurRow("稅率") = TextBox16.Text.Trim
        vCurRow("每月結帳日") = TextBox18.Text.Trim
        vCurRow("次月對帳日") = TextBox19.Text.Trim
        vCurRow("支付日") = TextBox20.Text.Trim
        ' A blank box is stored as "0", so this column never receives an empty string. The same
        ' rule applies to 信用額度, YED and XYTS.
        vCurRow("天") = returnStr(TextBox21.Text.Trim = "", "0", TextBox21.Text.Trim)
        vCurRow("負責人") = TextBox25.Text.Trim
        vCurRow("信用額度") = returnStr(TextBox26.Text.Trim = "", "0", TextBox26.Text.Trim)
        vCurRow("備註欄") = TextBox22.Text.Trim
        vCurRow("客戶類別") = ComboBox2.Text.Trim
        vCurRow("助理名稱") = TextBox29.Text.Trim
        vCurRow("助理工號") = txtYWZL.Text.Trim
        ' Compares the untrimmed combo text: exactly "B" stores 1, and anything else, including "
        ' B", stores 0.
        vCurRow("允許出貨") = IIf(ComboBox2.Text = "B", 1, 0)
        vCurRow("CJR") = TextBox38.Text.Trim
        vCurRow("CJRNAM") = TextBox37.Text.Trim
        vCurRow("CJRQ") = TextBox36.Text.Trim
        vCurRow("YED") = returnStr(TextBox27.Text.Trim = "", "0", TextBox27.Text.Trim)
        vCurRow("XYTS") = returnStr(TextBox28.Text.Trim = "", "0", TextBox28.Text.Trim)
        vCurRow("JHJZRQ") = TextBox39.Text.Trim
        ' On an edit the stored value is written back unchanged, and a new row gets "". IIf
        ' evaluates both branches, which for a new row only reads that row's default.
        vCurRow("JHCHK") = IIf(vCheck, vCurRow("JHCHK"), "")
        vCurRow("KHYQ") = TextBox24.Text.Trim
        '20140703新增 信用余额、信控组、备注、状态、付款方式
        vCurRow("XYED") = TextBox34.Text
        vCurRow("理貨組") = txtXYNAM.Text
        vCurRow("BZNR") = TextBox33.Text.Trim
        vCurRow("BLSTATE") = TextBox35.Text.Trim
        vCurRow("FKFS") = ComboBox4.Text.Trim
        vCurRow("LOCKCK") = CheckBox10.Checked

        ' YSKE is never taken from the form: edits keep the stored amount and new rows start at 0.
        vCurRow("YSKE") = IIf(vCheck, vCurRow("YSKE"), 0)

        vCurRow("SH_GH1") = txtSHGH.Text
        vCurRow("SH_NAM1") = TextBox31.Text
        vCurRow("SH_DAT1") = TextBox32.Text
        vCurRow("SH_CHKSTATE") = TextBox30.Text

        If vCheck = False Then
            ' A new row enters the table only now, so an earlier Return False leaves the table
            ' unchanged.
            edtForm.Mainds.Tables(myhashTab.Item("MASTTAB")).Rows.Add(vCurRow)
        Else
            vCurRow.EndEdit()
        End If

        ' Every live detail row of both grids gets BH set to the system number, which links it to
        ' this master row. Deleted rows are skipped because reading or writing their fields
        ' throws.
        For Each vCurDetRow As DataRow In edtForm.Mainds.Tables(myhashTab.Item("DETTAB1")).Rows
            '添加表头
            If vCurDetRow.RowState <> DataRowState.Deleted Then
                vCurDetRow("BH") = lbSysbh.Text.Trim
            End If
        Next

        For Each vCurDetRow As DataRow In edtForm.Mainds.Tables(myhashTab.Item("DETTAB2")).Rows
            '添加表头
            If vCurDetRow.RowState <> DataRowState.Deleted Then
                vCurDetRow("BH") = lbSysbh.Text.Trim
            End If
        Next


        Try
            ' The master table is written and accepted first. If a detail update then throws, the
            ' master changes are already in the database and the Catch still reports failure.
            edtForm.MainAdpt.Update(edtForm.Mainds, myhashTab.Item("MASTTAB"))
            edtForm.Mainds.Tables(myhashTab.Item("MASTTAB")).AcceptChanges()
            dgvView.Refresh()
            dgvView.Update()

            adpDet1.Update(edtForm.Mainds, myhashTab.Item("DETTAB1").ToString)
            edtForm.Mainds.Tables(myhashTab.Item("DETTAB1").ToString.Trim).GetChanges()
            adpDet2.Update(edtForm.Mainds, myhashTab.Item("DETTAB2").ToString)
            edtForm.Mainds.Tables(myhashTab.Item("DETTAB2").ToString.Trim).GetChanges()

            ' These settings are applied only after both updates have run, so they govern later
            ' Update calls.
            adpDet1.ContinueUpdateOnError = False
            adpDet2.ContinueUpdateOnError = False

            ' Reloads both detail tables from the database by system number, both here after
            ' success and in the Catch after failure. Unsaved detail edits are dropped either way.
            SysbhClick(lbSysbh, Nothing)

            oSavData = True
        Catch ex As Exception
            MsgBox(readValue(ex.Message, ShowTyp), MsgBoxStyle.OkOnly)
            SysbhClick(lbSysbh, Nothing)
            oSavData = False
        End Try

    End Function


    ''' <summary>
    ''' Empties both detail tables. When a system number is shown, it refills them with the DGRDDET1
    ''' and DGRDDET2 rows whose BH equals that number.
    ''' </summary>
    Private Sub SysbhClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Mono's grid loses the first row added to an empty table while it offers a new row.
        dgvLXR.AllowUserToAddRows = False : dgvDS.AllowUserToAddRows = False
        ' Tables(name) returns Nothing when the DataSet has no table of that name, so a missing
        ' table is skipped rather than cleared.
        If edtForm.Mainds.Tables(myhashTab.Item("DETTAB1")) Is Nothing = False Then
            edtForm.Mainds.Tables(myhashTab.Item("DETTAB1")).Clear()
        End If

        '去掉以前的细单
        If edtForm.Mainds.Tables(myhashTab.Item("DETTAB2")) Is Nothing = False Then
            edtForm.Mainds.Tables(myhashTab.Item("DETTAB2")).Clear()
        End If


        If lbSysbh.Text <> "" Then
            ' A "0" is placed before the number, so system number 123 gives "where BH=0123", an
            ' unquoted numeric literal equal to 123. An empty label skips both fills and leaves
            ' both tables empty.
            adpDet1.SelectCommand.CommandText = "select * from " & myhashTab.Item("DGRDDET1") & " where BH=0" & lbSysbh.Text.Trim
            adpDet1.Fill(edtForm.Mainds, myhashTab.Item("DETTAB1"))

            adpDet2.SelectCommand.CommandText = "select * from " & myhashTab.Item("DGRDDET2") & " where BH=0" & lbSysbh.Text.Trim
            adpDet2.Fill(edtForm.Mainds, myhashTab.Item("DETTAB2"))
        End If


        ' Restores the new-row line on both grids once the refill is done.
        dgvLXR.AllowUserToAddRows = True : dgvDS.AllowUserToAddRows = True
    End Sub
    ''' <summary>
    ''' Enter or Down moves focus to the next tab-stop control, and Up moves it to the previous one.
    ''' Wrapping is off, so the last and first controls keep focus at the ends.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown, TextBox28.KeyDown, TextBox27.KeyDown, TextBox26.KeyDown, TextBox39.KeyDown, TextBox25.KeyDown, TextBox22.KeyDown, TextBox24.KeyDown, textbox11.KeyDown, textbox8.KeyDown, ComboBox4.KeyDown, TextBox15.KeyDown, CheckBox10.KeyDown, ComboBox2.KeyDown, TextBox21.KeyDown, TextBox20.KeyDown, TextBox19.KeyDown, TextBox18.KeyDown, ComboBox1.KeyDown, TextBox17.KeyDown, TextBox16.KeyDown, TextBox14.KeyDown, TextBox13.KeyDown, TextBox12.KeyDown, TextBox10.KeyDown, TextBox9.KeyDown, TextBox7.KeyDown, TextBox6.KeyDown, TextBox5.KeyDown, txtYWZL.KeyDown, TextBox3.KeyDown, TextBox2.KeyDown, txtJC.KeyDown, txtBH.KeyDown

        If e.KeyValue = Keys.Return Or e.KeyValue = Keys.Down Then
            Me.SelectNextControl(sender, True, True, True, False)
        ElseIf e.KeyValue = Keys.Up Then
            Me.SelectNextControl(sender, False, True, True, False)
        End If
    End Sub
    Private Sub ufrmClient_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Each call reads the val column of tbsystyp for one kind and passes ComboBox4, textbox8
        ' or textbox11 as the target control.
        getFieldValues("tbsystyp", "val", "where kind=N'结算方式'", True, pubTempHash2, ComboBox4)
        getFieldValues("tbsystyp", "val", "where kind=N'客户来源'", True, pubTempHash2, textbox8)
        getFieldValues("tbsystyp", "val", "where kind=N'行业分类'", True, pubTempHash2, textbox11)


    End Sub
    Private Sub ufrmClient_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Both category lists are cleared and then filled in step, val into ComboBox2 and memo
        ' into ComboBox2_1. The same index in each list therefore refers to the same tbsystyp row.
        ComboBox2.Items.Clear()
        ComboBox2_1.Items.Clear()
        oInitData()
        ExecSQL("select val,memo from tbsystyp where kind=N'客戶類別'", True, pubRead2, True, Nothing)
        Do While pubRead2.Read
            ComboBox2.Items.Add(readValue(pubRead2.GetValue(0), ""))
            ComboBox2_1.Items.Add(readValue(pubRead2.GetValue(1), ""))

        Loop

        ' Each grid gets the same four handlers before initGridColumns builds its columns. T19 or
        ' T20 equal to "1" passes False for the matching switch.
        AddHandler dgvLXR.DataError, AddressOf grdDataError
        AddHandler dgvLXR.RowPostPaint, AddressOf RowPostPaint
        AddHandler dgvLXR.CellFormatting, AddressOf CellFormatting
        AddHandler dgvLXR.MouseUp, AddressOf GridMouseUp
        initGridColumns(myhashTab.Item("BH"), myhashTab.Item("DGRDDET1"), dgvLXR, pubEmpNo, False, _
                                "(isshow=1)", myhashTab.Item("T19") <> "1", _
                                myhashTab.Item("T20") <> "1", True)
        AddHandler dgvDS.DataError, AddressOf grdDataError
        AddHandler dgvDS.RowPostPaint, AddressOf RowPostPaint
        AddHandler dgvDS.CellFormatting, AddressOf CellFormatting
        AddHandler dgvDS.MouseUp, AddressOf GridMouseUp
        initGridColumns(myhashTab.Item("BH"), myhashTab.Item("DGRDDET2"), dgvDS, pubEmpNo, False, _
                                "(isshow=1)", myhashTab.Item("T19") <> "1", _
                                myhashTab.Item("T20") <> "1", True)
        ' initGrid must follow initGridColumns because it casts the HF, ZD and QZ columns, which
        ' throws if a column is missing or is not a check-box column.
        initGrid()
        strDefsel = "select * from " & myhashTab.Item("DGRDDET1")
        dgvLXR.AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue
        ' "where 1=2" returns no rows, so Fill only creates the detail table with its columns.
        ' This gives the grid something to bind to before any record is chosen.
        adpDet1.SelectCommand.CommandText = strDefsel & " where 1=2"
        adpDet1.Fill(DsMain, myhashTab.Item("DETTAB1"))
        dgvLXR.DataMember = myhashTab.Item("DETTAB1")
        dgvLXR.ContextMenuStrip = cmsMenu


        strDefsel = "select * from " & myhashTab.Item("DGRDDET2")
        dgvDS.AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue
        adpDet2.SelectCommand.CommandText = strDefsel & " where 1=2"
        adpDet2.Fill(DsMain, myhashTab.Item("DETTAB2"))
        dgvDS.DataMember = myhashTab.Item("DETTAB2")
        dgvDS.ContextMenuStrip = cmsMenu
        typeNewRows(dgvLXR) : typeNewRows(dgvDS)

        ' The first item is selected when the list has any; an empty list keeps its current index.
        ' The handler is then called directly so that dependent fields follow that first
        ' selection.
        ComboBox2.SelectedIndex = IIf(ComboBox2.Items.Count > 0, 0, ComboBox2.SelectedIndex)
        ComboBox4.SelectedIndex = IIf(ComboBox4.Items.Count > 0, 0, ComboBox4.SelectedIndex)
        ComboBox2_SelectedIndexChanged(ComboBox2, Nothing)

    End Sub

    Private Sub initGrid()
        ' With TrueValue, FalseValue and IndeterminateValue set to Nothing, the check-box cells
        ' fall back to the plain Boolean values of the bound columns.
        CType(dgvLXR.Columns("HF"), DataGridViewCheckBoxColumn).TrueValue = Nothing
        CType(dgvLXR.Columns("HF"), DataGridViewCheckBoxColumn).FalseValue = Nothing
        CType(dgvLXR.Columns("HF"), DataGridViewCheckBoxColumn).IndeterminateValue = Nothing
        CType(dgvLXR.Columns("ZD"), DataGridViewCheckBoxColumn).TrueValue = Nothing
        CType(dgvLXR.Columns("ZD"), DataGridViewCheckBoxColumn).FalseValue = Nothing
        CType(dgvLXR.Columns("ZD"), DataGridViewCheckBoxColumn).IndeterminateValue = Nothing

        CType(dgvDS.Columns("QZ"), DataGridViewCheckBoxColumn).TrueValue = Nothing
        CType(dgvDS.Columns("QZ"), DataGridViewCheckBoxColumn).FalseValue = Nothing
        CType(dgvDS.Columns("QZ"), DataGridViewCheckBoxColumn).IndeterminateValue = Nothing

        ' All four commands of both adapters must already exist. Each is pointed at pubConn, which
        ' SysbhClick and the save then use.
        adpDet1.SelectCommand.Connection = pubConn
        adpDet1.UpdateCommand.Connection = pubConn
        adpDet1.InsertCommand.Connection = pubConn
        adpDet1.DeleteCommand.Connection = pubConn
        adpDet2.SelectCommand.Connection = pubConn
        adpDet2.UpdateCommand.Connection = pubConn
        adpDet2.InsertCommand.Connection = pubConn
        adpDet2.DeleteCommand.Connection = pubConn
        dgvLXR.Tag = myhashTab.Item("DGRDDET1")
        dgvDS.Tag = myhashTab.Item("DGRDDET2")



    End Sub

    ''' <summary>
    ''' Reads the whole file into memory and inserts it as one new t_cusfiles row stamped with
    ''' today's date. It then re-runs the tab handler and reports success.
    ''' </summary>
    Private Sub addPic(ByVal strFile As String, ByVal strNam As String, ByVal strKHNam As String)
        Dim ds As New DataSet
        Dim strSQL As String
        Dim adpcus As OleDbDataAdapter
        Dim dbr As OleDbCommandBuilder
        Dim fs As System.IO.FileStream
        Dim fileBytes As Byte()
        fs = New System.IO.FileStream(strFile, IO.FileMode.Open)
        ' ReDim takes the upper bound, hence Length - 1; a zero-byte file gives an empty array.
        ReDim fileBytes(fs.Length - 1)
        fs.Read(fileBytes, 0, fs.Length)
        fs.Close()
        ' "top 1" loads at most one row. The fill supplies the table's columns for NewRow and for
        ' the command builder's insert.
        strSQL = "select top 1  cus,filesn,files,uptime   from   t_cusfiles  "
        adpcus = New OleDbDataAdapter(strSQL, pubConn)

        adpcus.Fill(ds, "TBPIC")
        Dim dr As DataRow
        dr = ds.Tables(0).NewRow()
        dr.Item("FILESN") = strNam
        dr.Item("FILES") = fileBytes
        dr.Item("CUS") = strKHNam
        dr.Item("UPTIME") = Format(Date.Today, "yyyy-MM-dd")
        ds.Tables(0).Rows.Add(dr)
        ' The command builder generates the insert for adpcus, which Update uses to write the
        ' added row.
        dbr = New OleDbCommandBuilder(adpcus)
        adpcus.Update(ds, "TBPIC")
        TabControl1_SelectedIndexChanged(Nothing, Nothing)
        ds = Nothing
        adpcus = Nothing
        MsgBox("添加图像成功) ")
    End Sub

    ''' <summary>
    ''' Lists the stored files of one customer in lvPic. Each item is numbered from 1 in read order,
    ''' with name, upload time and ID as sub-items. A customer of "0" or blank leaves the list
    ''' empty.
    ''' </summary>
    Private Sub showPic(ByVal strKH As String)
        Dim lvItem As ListViewItem
        lvPic.Items.Clear()
        If strKH.Trim = "0" Or strKH.Trim = "" Then Exit Sub
        ExecSQL("select filesn,uptime,ID from t_cusfiles where cus=" & AddYh(strKH, 3), True, pubRead1, True, Nothing)
        Do While pubRead1.Read
            lvItem = lvPic.Items.Add((lvPic.Items.Count + 1).ToString.Trim)
            lvItem.SubItems.Add(readValue(pubRead1.GetValue(0), ""))
            lvItem.SubItems.Add(readValue(pubRead1.GetValue(1), ""))
            lvItem.SubItems.Add(readValue(pubRead1.GetValue(2), ""))
        Loop

    End Sub

    Private Sub delPicout(ByVal strid As String)
        Dim vRead As OleDbDataReader = Nothing
        ' strid is joined into the SQL without quotes, so it must be numeric text.
        ExecSQL("delete from t_cusfiles where id=" & strid, False, vRead, True, Nothing)
    End Sub

End Class
