''' <summary>
''' A pick-list dialog. Before showing it, the caller sets the table, select list and conditions
''' through thisSql's setter, and sets the filter and flag properties. On Shown, iniGrid builds the
''' query from thisSql's getter, fills DsMain's TBFINDTMP table and adds one text column per result
''' field, with the last field hidden; when thisCheck is set, a checkbox column comes first. Typing
''' in txtKey or clicking Button1 filters bsMain with LIKE over the leading columns. Import copies
''' the chosen rows into pubTempHash1 as data rows and pubTempHash2 as grid rows, keyed from 1,
''' while cancel leaves both tables empty.
''' </summary>
Public Class ufrmShowtip
	Inherits JalsaVio.ufrmCommon

	'*** 功能描述： 给印表用的属性
	Public Property HideImp() As String
		Get
			Return CStr(blHideImp)
		End Get
		Set(ByVal value As String)
			' CBool accepts "True"/"False" or numeric text, and any other text throws.
			blHideImp = CBool(value)
		End Set
	End Property

	Public Property findModBH() As String
		Get
			Return strFindBH
		End Get
		Set(ByVal value As String)
			strFindBH = value
		End Set
	End Property

	Public Property thisFilter() As String
		Get
			Return strFilt
		End Get
		Set(ByVal value As String)
			strFilt = value
		End Set
	End Property

	Public Property thisImport() As Boolean
		Get
			Return blImport
		End Get
		Set(ByVal value As Boolean)
			blImport = value
		End Set
	End Property

	Public Property thisCondition() As Boolean
		Get
			Return blCondi
		End Get
		Set(ByVal value As Boolean)
			blCondi = value
		End Set
	End Property

	Public Property thisCheck() As Boolean
		Get
			Return blChkBox
		End Get
		Set(ByVal value As Boolean)
			blChkBox = value
		End Set
	End Property

	''' <summary>
	''' The setter's value is the table name, and its optional arguments become the select list,
	''' where text and trailing clause; nothing is combined until the getter runs.
	''' </summary>
	Public Property thisSql(Optional ByVal vSel As String = "", Optional ByVal vWhe As String = "", Optional ByVal vEls As String = "") As String
		Get
			Dim strRes As String = " (1=1) "

			' strFindBH defaults to "0", so this lookup runs unless the caller sets it blank.
			If findModBH <> "" Then
				pubStrTmp3 = "select findnam,findsql from tbsysfind where (modbh=" & AddYh(findModBH, 3) & ") and (findtyp=N'限制') and (findnam in (select findnam from tbsysfindyh where gh=N" & AddYh(pubEmpNo, 3) & "))"
				ExecSQL(pubStrTmp3, True, pubRead1, True, Nothing)
				pubStrTmp3 = ""
				While pubRead1.Read
					' Each matching findsql is joined with " and ", so rows "a=1" and "b=2" give
					' "( a=1  and  b=2 )".
					pubStrTmp3 = returnStr(pubStrTmp3.ToString.Trim = "", "", pubStrTmp3 & " and ")
					pubStrTmp3 = pubStrTmp3 & " " & readValue(pubRead1.GetValue(1), "") & " "
				End While
				strRes = returnStr(pubStrTmp3.ToString.Trim = "", "(1=1)", "(" & pubStrTmp3 & ")")
				strRes = strRes.Replace("@EmpNo", pubEmpNo)
			End If

			' With select list "bh,mc", table "tb1" and every condition empty, the result is
			' roughly "select bh,mc from tb1 where (1 = 1) and (1=1)".
			strExp = "select " & strSel & " from " & strTab & " where " & returnStr(strWhe.Trim = "", "(1 = 1)", strWhe)
			strExp = strExp & returnStr(thisFilter = "", "", " and " & thisFilter) & " and " & strRes & " " & strEls

			strTmpwhe = " where " & returnStr(strWhe.Trim = "", "(1 = 1)", strWhe) & returnStr(thisFilter = "", "", " and " & thisFilter) & " and " & strRes & " " & strEls
			Return strExp
		End Get
		Set(ByVal value As String)
			strSel = vSel
			strWhe = vWhe
			strEls = vEls
			strTab = value
		End Set
	End Property

	Private Sub ufrmShowtip_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
		dgvData.DataSource = bsMain
		pnlTop.Visible = thisCondition
		Panel1.Visible = thisImport
		iniGrid(False)
		Checkbox1.Visible = thisCheck
		chkAllNo.Visible = thisCheck
		chkAll.Visible = thisCheck
		AddHandler dgvData.RowPostPaint, AddressOf RowPostPaint
		AddHandler dgvData.CellFormatting, AddressOf CellFormatting
		AddHandler dgvData.DataError, AddressOf grdDataError
		dgvData.AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue
		closeAll(Me)
	End Sub

	Private Sub btnCanc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCanc.Click
		pubTempHash1.Clear()
		pubTempHash2.Clear()
		Me.Close()
	End Sub

	'*** 功能：创建对象
	Private Sub iniGrid(ByVal hidForm As Boolean)
		' The same query runs twice: the adapter fills the bound data, and the reader below only
		' supplies field names for the columns.
		adtMain.SelectCommand.Connection = pubConn
		adtMain.SelectCommand.CommandText = thisSql

		adtMain.Fill(DsMain, "TBFINDTMP")
		' The grid shows bsMain's rows, so the search word's filter on bsMain narrows them.
		bsMain.DataMember = "TBFINDTMP"

		If thisCheck = True Then
			Dim colChk As New DataGridViewCheckBoxColumn
			colChk.DataPropertyName = "col0"
			colChk.HeaderText = readValue("选", ShowTyp)
			colChk.Name = "col0"
			colChk.Width = 30
			dgvData.Columns.Add(colChk)
		End If
		' Column names come from the reader, but DataPropertyName binds each column to the DsMain
		' field of the same name.
		ExecSQL(thisSql, True, pubRead1, True, Nothing)
		For i As Integer = 0 To pubRead1.FieldCount - 1
			Dim col As New DataGridViewTextBoxColumn()
			col.DataPropertyName = pubRead1.GetName(i)
			col.HeaderText = readValue(pubRead1.GetName(i), ShowTyp)
			col.Name = pubRead1.GetName(i)
			col.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

			' The last field is hidden, and the search filter skips it as well.
			If i = pubRead1.FieldCount - 1 Then col.Visible = False

			dgvData.Columns.Add(col)
		Next
		dgvData.AutoResizeColumns()
	End Sub

	Private Sub btnClick(ByVal sender As Object, ByVal e As EventArgs) Handles txtKey.TextChanged, Button1.Click
		Dim strTmp As String = ""

		Dim intS1 As Integer
		If thisCheck = True Then
			intS1 = 1
		Else
			intS1 = 0
		End If

		Dim intS2 As Integer
		' Only columns up to index 5 are searched. For example, with a checkbox column and four
		' fields, Count is 5, so i runs from 1 to 4, but index 4 is the hidden last column and is
		' skipped.
		If dgvData.Columns.Count <= 6 Then intS2 = dgvData.Columns.Count - 1
		If dgvData.Columns.Count > 6 Then intS2 = 5

		For i As Integer = intS1 To intS2
			If i <> dgvData.Columns.Count - 1 Then
				strTmp = returnStr(strTmp.Trim = "", "", strTmp & " or ") & dgvData.Columns(i).DataPropertyName & " like " & AddYh("%" & txtKey.Text.Trim & "%", 3)
			End If
		Next

		' In a DataView filter, LIKE treats * as a wildcard, so brackets make a typed * match
		' literally.
		strTmp = strTmp.Replace("*", "[*]")
		bsMain.Filter = strTmp
	End Sub

	Private Sub btnImp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnImp.Click
		Dim intS1 As Integer = 1
		pubTempHash1.Clear()
		pubTempHash2.Clear()

		If thisCheck = False And thisImport = True Then
			'单选
			If dgvData.CurrentRow IsNot Nothing Then
				' In single-select mode, only the current row is returned, under key 1.
				pubTempHash2.Add(1, dgvData.CurrentRow)
				pubTempHash1.Add(1, CType(dgvData.CurrentRow.DataBoundItem, DataRowView).Row)
			End If
		End If

		If thisCheck = True And thisImport = True Then
			'复选
			For Each row As DataGridViewRow In dgvData.Rows
				If CBool(row.Cells("col0").Value) = True Then
					' In multi-select mode, keys count up from 1 in grid order across the checked
					' rows.
					pubTempHash2.Add(intS1, row)
					pubTempHash1.Add(intS1, CType(row.DataBoundItem, DataRowView).Row)
					intS1 = intS1 + 1
				End If
			Next
		End If

		closeAll(Me)
		Me.Close()
	End Sub

	Private Sub dgvData_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvData.DoubleClick
		' A double-click imports only when the dialog allows import.
		If thisImport = True Then btnImp_Click(Nothing, Nothing)
	End Sub

	'复选框选择
	Private Sub chkAllNo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles chkAllNo.Click, Checkbox1.Click, chkAll.Click
		If thisCheck = True And thisImport = True Then
			'复选
			For Each row As DataGridViewRow In dgvData.Rows
				' Checkbox1 matches neither name, so clicking it changes no rows; chkAllNo inverts
				' each row's mark instead of clearing it.
				If CType(sender, RadioButton).Name = "chkAll" Then
					row.Cells("col0").Value = True
				ElseIf CType(sender, RadioButton).Name = "chkAllNo" Then
					row.Cells("col0").Value = Not (row.Cells("col0").Value)
				End If
			Next
		End If
	End Sub

#Region "字段索引"
	Dim strSel As String
	Dim strTab As String
	Dim strWhe As String
	Dim strEls As String
	Dim strExp As String
	Dim strFilt As String
	Dim strFindBH As String = "0"    '默认0，身份代号
	Dim strTmpwhe As String = ""
	'-------------------------
	Dim blChkBox As Boolean
	Dim blCondi As Boolean
	Dim blImport As Boolean
	Dim blHideImp As Boolean
#End Region
End Class
