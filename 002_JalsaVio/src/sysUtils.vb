Imports SqlOleDb
Imports Microsoft.Win32

' Shared state and helpers of every part: the connection, the shared readers and commands, SQL
' helpers and the language of the texts shown.
Public Module sysUtils
    ' "J" shows texts in simplified Chinese, "F" in traditional.
    Public ShowTyp As String = "J"
    Public pubConn As New OleDbConnection
    Public pubRead1 As OleDbDataReader
    Public pubRead2 As OleDbDataReader
    Public pubComm1 As OleDbCommand
    Public pubComm2 As OleDbCommand

    ' Nothing and DBNull read as ""; "J" converts Chinese text to simplified, "F" to traditional,
    ' "" leaves it as it is.
    Public Function readValue(ByVal value As Object, Optional ByVal typ As String = "") As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Select Case typ
            Case "J" : Return OpenCC.Converter.Convert(value.ToString, "t2s.json")
            Case "F" : Return OpenCC.Converter.Convert(value.ToString, "s2t.json")
        End Select
        Return value.ToString
    End Function

    ' Opens pubConn; with no connection string set it is built from HKCU\FYERP as the login builds it.
    Private Sub openConn()
        If pubConn.ConnectionString = "" Then
            Dim key1 As RegistryKey = Registry.CurrentUser.OpenSubKey("FYERP")
            If key1 IsNot Nothing Then
                pubConn.ConnectionString = "Provider=SQLOLEDB;" & _
                            "Data Source=" & readValue(key1.GetValue("SERVERNAM"), "") & _
                            ";Password=" & readValue(key1.GetValue("PWD"), "") & _
                            ";User ID=" & readValue(key1.GetValue("USER"), "") & _
                            ";Initial Catalog=JYFY1;ConnectionTimeout=0"
            End If
        End If
        If pubConn.State <> ConnectionState.Open Then pubConn.Open()
    End Sub

    ' Runs strSql on pubConn: a query leaves its reader in rdRead, anything else (a whole script
    ' too) runs as a non-query. The command run is left in cmdComm; the reader given is closed
    ' first. Errors are thrown to the caller.
    Public Sub ExecSQL(ByVal strSql As String, Optional ByVal blQuery As Boolean = False, Optional ByRef rdRead As OleDbDataReader = Nothing, Optional ByVal blClose As Boolean = True, Optional ByRef cmdComm As OleDbCommand = Nothing)
        If rdRead IsNot Nothing AndAlso Not rdRead.IsClosed Then rdRead.Close()
        openConn()
        cmdComm = New OleDbCommand(strSql, pubConn)
        cmdComm.CommandTimeout = 0
        If blQuery Then
            rdRead = cmdComm.ExecuteReader()
        Else
            cmdComm.ExecuteNonQuery()
        End If
    End Sub

    ' The values shared by the windows: system parameters (tbsysparam pnam -> pval), dialog
    ' inputs and results, and the signed-in user.
    Public pubShareHash As New Hashtable
    Public pubTempHash1 As New Hashtable
    Public pubTempHash2 As New Hashtable
    Public pubStrTmp1 As String = ""
    Public pubStrTmp2 As String = ""
    Public pubStrTmp3 As String = ""
    Public pubEmpNo As String = ""
    Public pubEmpNam As String = ""
    Public pubEmpPwd As String = ""
    Public pubEmpId As String = "0"
    ' "1": the user has every right.
    Public pubEmpTrant As String = "0"
    Public pubDepNo As String = ""
    Public pubDepNam As String = ""
    Public pubDepId As String = "0"
    Public pubMyDesk As Boolean
    ' The navigation window opened after login.
    Public frmAccept As Form

    ' The module's rights T1-T22, in the order of the rights table's flags.
    Private ReadOnly trantFields() As String = {"NEW", "SAV", "DEL", "PRT", "CHK", "UCHK", "LOOK", "SETUP", "SAVF", "ONEPAGE", _
        "DATA1", "DATA2", "REFRESH", "EXPCEL", "FIND", "FINDADV", "SHOW", "SYSLOG", "SYSLOCK", "PRCLOCK", "ALLEDT", "CELLTRT"}

    ' Quotes a value for SQL; mode 3 trims it first.
    Public Function AddYh(ByVal value As Object, ByVal mode As Integer) As String
        Dim s As String = readValue(value, "")
        Return "'" & IIf(mode = 3, s.Trim, s) & "'"
    End Function

    ' A quoted LIKE pattern matching any text that contains s.
    Public Function FormatLike(ByVal s As String, Optional ByVal mode As Integer = 3) As String
        Return AddYh("%" & readValue(s, "").Trim & "%", mode)
    End Function

    Public Function returnStr(ByVal cond As Boolean, ByVal whenTrue As Object, ByVal whenFalse As Object) As String
        Return readValue(IIf(cond, whenTrue, whenFalse), "")
    End Function

    Public Function ReadBitBoolean(ByVal value As Boolean) As String
        Return IIf(value, "1", "0")
    End Function

    ' The first column of the first row of "select field from table where", "" when there is none.
    Public Function getFieldValue(ByVal table As String, ByVal field As String, ByVal strWhere As String) As String
        openConn()
        Dim cmd As New OleDbCommand("select " & field & " from " & table & " " & strWhere, pubConn)
        Dim rd As OleDbDataReader = cmd.ExecuteReader()
        Try
            If rd.Read() Then Return readValue(rd.GetValue(0), "")
            Return ""
        Finally
            rd.Close()
        End Try
    End Function

    ' Fills the combo box (cleared first when blClear) and the hashtable (keys 1..n) with the
    ' values of one column.
    Public Sub getFieldValues(ByVal table As String, ByVal field As String, ByVal strWhere As String, ByVal blClear As Boolean, ByRef hash As Hashtable, ByVal combo As ComboBox)
        Dim rd As OleDbDataReader = Nothing
        ExecSQL("select " & field & " from " & table & " " & strWhere, True, rd)
        If blClear Then combo.Items.Clear()
        If hash IsNot Nothing Then hash.Clear()
        While rd.Read()
            combo.Items.Add(readValue(rd.GetValue(0), ""))
            If hash IsNot Nothing Then hash.Add(hash.Count + 1, readValue(rd.GetValue(0), ""))
        End While
        rd.Close()
    End Sub

    ' Shows the wait cursor while a window loads; closeAll restores it.
    Public Sub showCursor(ByVal frm As Form)
        frm.Cursor = Cursors.WaitCursor
    End Sub

    ' Restores the cursor and closes the shared readers. No window is closed.
    Public Sub closeAll(ByVal frm As Form)
        frm.Cursor = Cursors.Default
        If pubRead1 IsNot Nothing AndAlso Not pubRead1.IsClosed Then pubRead1.Close()
        If pubRead2 IsNot Nothing AndAlso Not pubRead2.IsClosed Then pubRead2.Close()
    End Sub

    ' Runs a stored procedure on pubConn; its command stays in pubComm1 for the output parameters.
    Public Sub exeProc(ByVal procName As String, ByVal blQuery As Boolean, ByVal ParamArray params() As OleDbParameter)
        openConn()
        pubComm1 = New OleDbCommand(procName, pubConn)
        pubComm1.CommandType = CommandType.StoredProcedure
        pubComm1.CommandTimeout = 0
        pubComm1.Parameters.AddRange(params)
        pubComm1.ExecuteNonQuery()
    End Sub

    ' Runs a processing step's procedure for a record and returns its message (a plain completion
    ' message when it names no procedure or the procedure leaves its message empty).
    Public Function ExeCheck(ByVal procName As String, ByVal sysbh As String, ByVal strbh As String, Optional ByVal strTmp As String = "") As String
        Dim answer As String = ""
        If readValue(procName, "").Trim <> "" Then
            Dim outStr As New OleDbParameter("@str", OleDbType.VarChar, 200)
            outStr.Direction = ParameterDirection.Output
            exeProc(procName.Trim, False, New OleDbParameter("@sysbh", OleDbType.BigInt) With {.Value = IIf(sysbh = "", "0", sysbh)}, _
                    New OleDbParameter("@strbh", OleDbType.VarChar, 50) With {.Value = strbh}, _
                    New OleDbParameter("@tmp", OleDbType.VarChar, 50) With {.Value = strTmp}, outStr)
            answer = readValue(outStr.Value, "")
        End If
        Return If(answer = "", readValue("操作已经成功！", ShowTyp), answer)
    End Function

    ' Fills the module's hashtable: every column of its tbsysmenusub row, its tbsysmenuext row,
    ' and the signed-in user's rights T1-T22 ("1"/"0") from the rights of the groups the user
    ' belongs to and the user's own rights in them.
    Public Sub ModInit(ByVal modBH As String, ByRef hash As Hashtable)
        hash.Clear()
        Dim bh As String = IIf(readValue(modBH, "").Trim = "", "0", readValue(modBH, "").Trim)
        Dim rd As OleDbDataReader = Nothing
        ExecSQL("select * from tbsysmenusub where bh=" & bh, True, rd)
        Dim blRow As Boolean = rd.Read()
        For i As Integer = 0 To rd.FieldCount - 1
            hash(rd.GetName(i).ToUpper) = If(blRow, readValue(rd.GetValue(i), ""), "")
        Next
        rd.Close()
        ExecSQL("select * from tbsysmenuext where bh=" & bh, True, rd)
        blRow = rd.Read()
        For i As Integer = 0 To rd.FieldCount - 1
            If rd.GetName(i).ToUpper <> "BH" Then hash(rd.GetName(i).ToUpper) = If(blRow, readValue(rd.GetValue(i), ""), "")
        Next
        rd.Close()
        For i As Integer = 1 To 22
            hash("T" & i) = pubEmpTrant
        Next
        If pubEmpTrant = "1" Then Return
        ExecSQL("select * from tbsystrant where modbh=" & bh & " and ((isgrp=1 and grpusrid in (select grpid from tbsysuser where isgrptrt=1 and yhid=0" & pubEmpId & _
                ")) or (isgrp=0 and grpusrid=0" & pubEmpId & " and trtid in (select grpid from tbsysuser where isusrtrt=1 and yhid=0" & pubEmpId & ")))", True, rd)
        While rd.Read()
            For i As Integer = 1 To 22
                If readValue(rd(trantFields(i - 1)), "") = "True" Then hash("T" & i) = "1"
            Next
        End While
        rd.Close()
    End Sub

    ' Readies the module's settings for showing: its name in the language in use.
    Public Sub iniShowform(ByVal hash As Hashtable)
        If hash.ContainsKey("MODNAM") Then hash("MODNAM") = readValue(hash("MODNAM"), ShowTyp)
    End Sub

    ' Adds the rights rows a group (blGrp) or a user within a group lacks, one per module.
    Public Sub getinitTrant(ByVal blGrp As Boolean, ByVal id As String, ByVal trtId As String, ByVal intTmp As Integer)
        If readValue(id, "").Trim = "" Then Return
        Dim isGrp As String = IIf(blGrp, "1", "0")
        ExecSQL("insert into tbsystrant (isgrp,grpusrid,trtid,modbh) select " & isGrp & "," & id.Trim & "," & trtId.Trim & ",bh from tbsysmenusub" & _
                " where bh not in (select modbh from tbsystrant where isgrp=" & isGrp & " and grpusrid=" & id.Trim & " and trtid=" & trtId.Trim & ")")
    End Sub

    ' A tree node's Tag is a flag character and the record's id: blId True gives the id, False
    ' the flag.
    Public Function ParseBH(ByVal tag As Object, ByVal blId As Boolean) As String
        Dim s As String = readValue(tag, "").Trim
        If s = "" Then Return ""
        Return IIf(blId, s.Substring(1), s.Substring(0, 1))
    End Function

    ' Adds the tree view's rows to nodes: the row with id intId, or the rows of strWhere.
    Public Sub ReadNode(ByVal nodes As TreeNodeCollection, ByVal intId As Integer, ByVal viewName As String, Optional ByVal strWhere As String = "")
        addNodes(nodes, viewName, returnStr(readValue(strWhere, "").Trim = "", "sysbh=" & intId, strWhere))
    End Sub

    ' Adds under the node whose id is intId its children from the view, and theirs in turn.
    Public Sub ReadChild(ByVal nodes As TreeNodeCollection, ByVal intId As Integer, ByVal viewName As String)
        For Each nod As TreeNode In nodes
            If ParseBH(nod.Tag, True) = intId.ToString Then readChildren(nod, viewName)
        Next
    End Sub

    Private Sub readChildren(ByVal nod As TreeNode, ByVal viewName As String)
        Dim id As String = ParseBH(nod.Tag, True)
        addNodes(nod.Nodes, viewName, "preid=" & id & " and sysbh<>" & id)
        For Each child As TreeNode In nod.Nodes
            readChildren(child, viewName)
        Next
        nod.ImageIndex = IIf(nod.Nodes.Count > 0, 0, 2)
        nod.SelectedImageIndex = nod.ImageIndex + 1
    End Sub

    Private Sub addNodes(ByVal nodes As TreeNodeCollection, ByVal viewName As String, ByVal strWhere As String)
        Dim dt As New DataTable
        Dim da As New OleDbDataAdapter("select sysbh,bh,nam,typ from " & viewName & " where " & strWhere & " order by bh", pubConn)
        da.Fill(dt)
        For Each row As DataRow In dt.Rows
            Dim nod As TreeNode = nodes.Add("[" & readValue(row("bh"), "").Trim & "]" & readValue(row("nam"), "").Trim)
            nod.Tag = readValue(row("typ"), "").Trim & readValue(row("sysbh"), "").Trim
            nod.ImageIndex = 2
            nod.SelectedImageIndex = 3
        Next
    End Sub

    ' Moves values between the edit controls in container (those whose Tag names a column) and
    ' the grid. Mode 0 shows the grid's current row, mode 1 readies the controls of a new record,
    ' mode 2 leaves in pubStrTmp3 the column of a required field that is blank. Required fields
    ' (those set required in the grid's column format) have a yellow background.
    Public Sub ShowValue(ByVal container As Control, ByVal frm As Form, ByVal grid As DataGridView, ByVal mode As Integer)
        If container Is Nothing Then Return
        For Each ctl As Control In container.Controls
            If ctl.HasChildren AndAlso Not TypeOf ctl Is NumericUpDown Then ShowValue(ctl, frm, grid, mode)
            Dim field As String = readValue(ctl.Tag, "").Trim
            If field = "" OrElse grid Is Nothing OrElse Not grid.Columns.Contains(field) Then Continue For
            Dim blMust As Boolean = readValue(grid.Columns(field).Tag, "").Contains("MUST")
            If blMust And mode <> 2 Then ctl.BackColor = Color.Yellow
            Select Case mode
                Case 0
                    If grid.CurrentRow Is Nothing Then Continue For
                    Dim value As Object = grid.CurrentRow.Cells(field).Value
                    If TypeOf ctl Is CheckBox Then
                        CType(ctl, CheckBox).Checked = readValue(value, "") = "True" Or readValue(value, "") = "1"
                    ElseIf TypeOf ctl Is DateTimePicker Then
                        If IsDate(value) Then CType(ctl, DateTimePicker).Value = CDate(value)
                    Else
                        ctl.Text = readValue(value, "")
                    End If
                Case 2
                    If blMust And Not TypeOf ctl Is CheckBox And ctl.Text.Trim = "" Then pubStrTmp3 = field
            End Select
        Next
    End Sub

    ' Shows the picture stored in table.field of the row whose keyField is key; none when absent.
    Public Sub showPicout(ByVal pic As PictureBox, ByVal table As String, ByVal field As String, ByVal keyField As String, ByVal key As String)
        pic.Image = Nothing
        Dim dt As New DataTable
        Dim da As New OleDbDataAdapter("select " & field & " from " & table & " where " & keyField & "=N" & AddYh(key, 3), pubConn)
        da.Fill(dt)
        If dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)) Then Return
        Try
            pic.Image = Image.FromStream(New IO.MemoryStream(CType(dt.Rows(0)(0), Byte())))
        Catch ex As ArgumentException
            pic.Image = Nothing
        End Try
    End Sub

    ' Builds the grid's columns for the table or view tabNam: from the user's stored format of this
    ' module and grid (TBSYSFORMAT, kept by saveGridFormat and ufrmFormat), else from the module's
    ' default format (empty EMPNO), else one column per column of tabNam. strFilter ("(isshow=1)",
    ' "(col2=1)"...) selects the stored rows; columns of tabNam that no row names are added
    ' hidden. Boolean columns become check boxes, rows with COLTYP 'combo' drop-down lists whose
    ' items the form adds; multiChk adds a leading "CheckOk" tick column.
    ' Columns set confidential (ISHIDE) are hidden when the user may not see quantities (blQT) or
    ' prices (blJG).
    Public Sub initGridColumns(ByVal modBH As Object, ByVal tabNam As String, ByVal grid As DataGridView, ByVal empNo As String, ByVal multiChk As Boolean, ByVal strFilter As String, ByVal blQT As Boolean, ByVal blJG As Boolean, Optional ByVal blClear As Boolean = True)
        Dim bh As String = IIf(readValue(modBH, "").Trim = "", "0", readValue(modBH, "").Trim)
        tabNam = readValue(tabNam, "").Trim
        grid.AutoGenerateColumns = False
        If blClear Then grid.Columns.Clear()
        If tabNam = "" Then Return
        Dim schema As New DataTable
        Dim da As New OleDbDataAdapter("select * from " & tabNam & " where 1=2", pubConn)
        da.FillSchema(schema, SchemaType.Source)
        ' Columns that the screen's own query adds to the bound table (its Mainsel) count too.
        Dim bound As DataView = TryCast(ListBindingHelper.GetList(grid.DataSource, grid.DataMember), DataView)
        If bound IsNot Nothing Then
            For Each dc As DataColumn In bound.Table.Columns
                If Not schema.Columns.Contains(dc.ColumnName) Then schema.Columns.Add(dc.ColumnName, dc.DataType)
            Next
        End If
        Dim strWhe As String = "modbh=" & bh & " and tabnam=N" & AddYh(tabNam, 3) & " and grdnam=N" & AddYh(grid.Name, 3) & " and ifnull(isvalid,1)=1"
        If readValue(strFilter, "").Contains("=") Then strWhe &= " and " & strFilter
        Dim fmt As New DataTable
        da = New OleDbDataAdapter("select * from tbsysformat where " & strWhe & " and empno=N" & AddYh(empNo, 3) & " order by coldisplayxh", pubConn)
        da.Fill(fmt)
        If fmt.Rows.Count = 0 Then
            da = New OleDbDataAdapter("select * from tbsysformat where " & strWhe & " and ifnull(empno,'')='' order by coldisplayxh", pubConn)
            da.Fill(fmt)
        End If
        If multiChk Then
            Dim chk As New DataGridViewCheckBoxColumn
            chk.Name = "CheckOk"
            chk.HeaderText = readValue("选", ShowTyp)
            chk.Width = 30
            grid.Columns.Add(chk)
        End If
        For Each row As DataRow In fmt.Rows
            Dim colNam As String = readValue(row("colnam"), "").Trim
            If Not schema.Columns.Contains(colNam) OrElse grid.Columns.Contains(colNam) Then Continue For
            Dim col As DataGridViewColumn = IIf(readValue(row("coltyp"), "") = "combo", New DataGridViewComboBoxColumn With {.Name = colNam, .DataPropertyName = colNam}, newColumn(schema.Columns(colNam)))
            col.HeaderText = readValue(IIf(readValue(row("colhead"), "").Trim = "", colNam, row("colhead")), ShowTyp)
            If readValue(row("colwidth"), "") <> "" AndAlso CInt(row("colwidth")) > 0 Then col.Width = CInt(row("colwidth"))
            col.Visible = readValue(row("colshow"), "True") <> "False"
            col.ReadOnly = readValue(row("isread"), "") = "True"
            col.Frozen = readValue(row("colfrozen"), "") = "True"
            col.Tag = returnStr(readValue(row("ismust"), "") = "True", "MUST", "") & returnStr(readValue(row("ishide"), "") = "True", " HIDE", "")
            If readValue(row("ishide"), "") = "True" And (blQT Or blJG) Then col.Visible = False
            grid.Columns.Add(col)
        Next
        For Each dc As DataColumn In schema.Columns
            If grid.Columns.Contains(dc.ColumnName) Then Continue For
            Dim col As DataGridViewColumn = newColumn(dc)
            col.HeaderText = readValue(dc.ColumnName, ShowTyp)
            col.Visible = fmt.Rows.Count = 0
            grid.Columns.Add(col)
        Next
    End Sub

    Private Function newColumn(ByVal dc As DataColumn) As DataGridViewColumn
        Dim col As DataGridViewColumn
        If dc.DataType Is GetType(Boolean) Then col = New DataGridViewCheckBoxColumn Else col = New DataGridViewTextBoxColumn
        col.Name = dc.ColumnName
        col.DataPropertyName = dc.ColumnName
        col.SortMode = DataGridViewColumnSortMode.Automatic
        Return col
    End Function

    ' The format is keyed by module, table (tabNam), employee number and grid name. blDel True
    ' deletes the user's format, so the grid goes back to its original layout; False stores the
    ' grid's current columns (order, titles, widths, shown, read-only, frozen) as the user's format.
    Public Sub saveGridFormat(ByVal modBH As Object, ByVal tabNam As String, ByVal empNo As String, ByVal grdNam As String, ByVal cols As DataGridViewColumnCollection, ByVal blDel As Boolean)
        Dim bh As String = IIf(readValue(modBH, "").Trim = "", "0", readValue(modBH, "").Trim)
        Dim strWhe As String = " where modbh=" & bh & " and tabnam=N" & AddYh(tabNam, 3) & " and grdnam=N" & AddYh(grdNam, 3) & " and empno=N" & AddYh(empNo, 3)
        Dim strSql As String = "delete from tbsysformat" & strWhe
        If Not blDel Then
            For Each col As DataGridViewColumn In cols
                If col.Name = "CheckOk" Or col.DataPropertyName = "" Then Continue For
                strSql &= ";insert into tbsysformat (modbh,tabnam,grdnam,empno,colnam,colhead,coldisplayxh,colwidth,colfrozen,colshow,isread,ishide,ismust,isvalid,coltyp)" & _
                    " values (" & bh & ",N" & AddYh(tabNam, 3) & ",N" & AddYh(grdNam, 3) & ",N" & AddYh(empNo, 3) & ",N" & AddYh(col.DataPropertyName, 3) & _
                    ",N" & AddYh(col.HeaderText.Replace("'", "''"), 3) & "," & col.DisplayIndex & "," & col.Width & "," & ReadBitBoolean(col.Frozen) & "," & _
                    ReadBitBoolean(col.Visible) & "," & ReadBitBoolean(col.ReadOnly) & "," & ReadBitBoolean(readValue(col.Tag, "").Contains("HIDE")) & "," & _
                    ReadBitBoolean(readValue(col.Tag, "").Contains("MUST")) & ",1," & AddYh(IIf(TypeOf col Is DataGridViewComboBoxColumn, "combo", ""), 3) & ")"
            Next
        End If
        ExecSQL(strSql, False, Nothing, True, Nothing)
    End Sub

    ' A grid bound to a table takes rows typed into its new row. Mono's grid adds a row of the
    ' data there only the first time and then loses or doubles what is typed, so here entering
    ' the new row adds a pending row of the data (one at a time), an ended edit commits its row,
    ' and a pending row left untyped (or refused) is dropped when the user goes to another row
    ' (the grid's new row below it too) or leaves the grid.
    Public Sub typeNewRows(ByVal grid As DataGridView)
        ' The data's pending row (the last, not yet committed), Nothing when there is none.
        Dim pending As Func(Of DataRowView) = Function()
                                                  Dim list As IList = gridData(grid).List
                                                  Dim row As DataRowView = If(list.Count = 0, Nothing, TryCast(list(list.Count - 1), DataRowView))
                                                  Return If(row IsNot Nothing AndAlso row.IsNew, row, Nothing)
                                              End Function
        ' Ending an edit in the pending row (the current cell cleared) may commit it first.
        Dim drop As Action = Sub()
                                 If pending() Is Nothing Then Return
                                 grid.CurrentCell = Nothing
                                 If pending() IsNot Nothing Then pending().CancelEdit()
                             End Sub
        AddHandler grid.CellEnter, Sub(sender As Object, e As DataGridViewCellEventArgs)
                                       If e.RowIndex <> grid.NewRowIndex OrElse grid.Rows(e.RowIndex).DataBoundItem IsNot Nothing Then Return
                                       grid.AllowUserToAddRows = False
                                       If pending() Is Nothing Then gridData(grid).AddNew()
                                       grid.AllowUserToAddRows = True
                                       grid.CurrentCell = grid.Rows(grid.NewRowIndex - 1).Cells(e.ColumnIndex)
                                       grid.Focus()
                                   End Sub
        AddHandler grid.MouseDown, Sub(sender As Object, e As MouseEventArgs)
                                       Dim row As Integer = grid.HitTest(e.X, e.Y).RowIndex
                                       If row >= 0 AndAlso row <> grid.NewRowIndex - 1 Then drop()
                                   End Sub
        AddHandler grid.KeyDown, Sub(sender As Object, e As KeyEventArgs)
                                     If e.KeyCode = Keys.Up Or e.KeyCode = Keys.PageUp Or e.KeyCode = Keys.Home Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.PageDown Then drop()
                                 End Sub
        AddHandler grid.Leave, Sub(sender As Object, e As EventArgs) drop()
        ' Tab in the cell being typed moves on to the next cell that takes typing (Mono's editing
        ' box keeps the key to itself).
        Dim tabKey As KeyEventHandler = Sub(sender As Object, e As KeyEventArgs)
                                            If e.KeyCode <> Keys.Tab OrElse e.Modifiers <> Keys.None OrElse grid.CurrentCell Is Nothing Then Return
                                            Dim col As DataGridViewColumn = grid.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible AndAlso Not c.ReadOnly AndAlso c.DisplayIndex > grid.CurrentCell.OwningColumn.DisplayIndex).OrderBy(Function(c) c.DisplayIndex).FirstOrDefault
                                            If col IsNot Nothing Then grid.CurrentCell = grid.CurrentRow.Cells(col.Index)
                                        End Sub
        AddHandler grid.EditingControlShowing, Sub(sender As Object, e As DataGridViewEditingControlShowingEventArgs)
                                                   RemoveHandler e.Control.KeyDown, tabKey
                                                   AddHandler e.Control.KeyDown, tabKey
                                               End Sub
        AddHandler grid.CellEndEdit, Sub(sender As Object, e As DataGridViewCellEventArgs) commitRow(grid)
    End Sub

    ' Commits the row of the grid's ended edit (Mono's grid shows a committed new row a second
    ' time, before its new row: that copy goes). Returns what the data refuses (the row stays
    ' pending), else Nothing.
    Public Function commitRow(ByVal grid As DataGridView) As Exception
        If grid.CurrentRow Is Nothing OrElse TypeOf grid.CurrentRow.DataBoundItem IsNot DataRowView Then Return Nothing
        Try
            gridData(grid).EndCurrentEdit()
        Catch ex As Exception
            Return ex
        End Try
        If grid.Rows.Count > gridData(grid).Count + 1 Then grid.Rows.RemoveAt(grid.Rows.Count - 2)
        Return Nothing
    End Function

    Private Function gridData(ByVal grid As DataGridView) As CurrencyManager
        Return CType(grid.BindingContext(grid.DataSource, grid.DataMember), CurrencyManager)
    End Function

    ' Asks where to export a grid: an Excel 2003 file name, "" when cancelled.
    Public Function expFileDialog() As String
        Dim dlg As New SaveFileDialog
        dlg.Filter = "Excel 2003 (*.xls)|*.xls"
        dlg.DefaultExt = "xls"
        If dlg.ShowDialog() <> DialogResult.OK Then Return ""
        Return dlg.FileName
    End Function

    ' Writes the grid's shown columns and rows to an Excel 2003 file.
    Public Sub intoExcel(ByVal frm As Form, ByVal grid As DataGridView, ByVal title As String, ByVal fileName As String)
        showCursor(frm)
        Dim book As New NPOI.HSSF.UserModel.HSSFWorkbook
        Dim sheet = book.CreateSheet(IIf(readValue(title, "").Trim = "", "Sheet1", readValue(title, "").Trim))
        Dim cols = grid.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList
        Dim head = sheet.CreateRow(0)
        For i As Integer = 0 To cols.Count - 1
            head.CreateCell(i).SetCellValue(cols(i).HeaderText)
        Next
        For r As Integer = 0 To grid.Rows.Count - 1
            If grid.Rows(r).IsNewRow Then Continue For
            Dim line = sheet.CreateRow(r + 1)
            For i As Integer = 0 To cols.Count - 1
                Dim value As Object = grid.Rows(r).Cells(cols(i).Index).Value
                If TypeOf value Is Decimal Or TypeOf value Is Double Or TypeOf value Is Integer Or TypeOf value Is Long Then
                    line.CreateCell(i).SetCellValue(CDbl(value))
                Else
                    line.CreateCell(i).SetCellValue(readValue(value, ""))
                End If
            Next
        Next
        Using fs As New IO.FileStream(fileName, IO.FileMode.Create)
            book.Write(fs)
        End Using
        closeAll(frm)
    End Sub
End Module
