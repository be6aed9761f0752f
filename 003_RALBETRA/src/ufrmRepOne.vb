Imports Microsoft.Reporting.WinForms

' The base of the report screens: a query view in the style of ufrmTabOne. A subclass sets its
' adapter, data set and filter in oInitData; find, advanced find, print, export, the column
' formats and the module menu work here.
Partial Public Class ufrmRepOne
    Inherits JalsaVio.ufrmCommon

    ''' <summary>
    ''' The TFrmEdit that holds this screen's adapter, data set and filter strings. A subclass fills
    ''' them in oInitData, and Find and the print, export and format actions read them from here.
    ''' </summary>
    Friend edtForm As New TFrmEdit
    ''' <summary>
    ''' Module settings that ModInit loads from the module code in Tag. Keys such as BH, MGRDTAB,
    ''' MASTTAB, MODNAM and the T flags are read from it throughout the form.
    ''' </summary>
    Friend myhashTab As New Hashtable

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub ufrmRepOne_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        For i As Integer = 0 To cmsMenu.Items.Count - 1
            cmsMenu.Items(i).Text = readValue(cmsMenu.Items(i).Text, ShowTyp)
        Next
        ' Tag must hold the module code when the form loads. Shown later replaces it with
        ' myhashTab("BH"), which the setup and advanced find dialogs receive as their Tag.
        ModInit(Me.Tag.ToString.Trim, myhashTab)
        iniShowform(myhashTab)
        ' The grid's Tag keeps the grid table name, which SavFormat uses as part of the key under
        ' which the column layout is saved.
        dgvView.Tag = myhashTab("MGRDTAB")
        Me.Text = readValue(myhashTab("MODNAM"), ShowTyp)
    End Sub

    Private Sub ufrmRepOne_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Me.WindowState = FormWindowState.Maximized
        ' The restriction queries of this user, and the module's default condition.
        pubStrTmp1 = ""
        ' OleDb binds ? placeholders by position, not by name, so the two AddWithValue calls must
        ' stay in the order modbh, gh.
        Dim findCmd As New SqlOleDb.OleDbCommand("select findsql from tbsysfind where modbh=? and findtyp=N'限制' and findnam in (select findnam from tbsysfindyh where gh=?)", pubConn)
        findCmd.Parameters.AddWithValue("modbh", myhashTab("BH").ToString)
        findCmd.Parameters.AddWithValue("gh", pubEmpNo)
        Dim rd As SqlOleDb.OleDbDataReader = findCmd.ExecuteReader()
        Do While rd.Read
            ' Restriction rows are ANDed: rows a=1 and b=2 give "a=1 and b=2".
            pubStrTmp1 = returnStr(pubStrTmp1 = "", "", pubStrTmp1 & " and ") & readValue(rd.GetValue(0), "")
        Loop
        rd.Close()
        ' With no rows and DEFWHERE "x>0" this gives "(1=1) and x>0"; with row a=1 and no DEFWHERE
        ' it gives "(a=1)". Placeholders such as @EmpNo stay in the text until Find replaces them.
        edtForm.Limitwhe = returnStr(pubStrTmp1 = "", "(1=1)", "(" & pubStrTmp1 & ")") & returnStr(readValue(myhashTab("DEFWHERE"), "").Trim = "", "", " and " & readValue(myhashTab("DEFWHERE"), "").Trim)
        ' When the subclass's oInitData returns False the screen stops here: no query, no binding,
        ' no button rights and no T17 check.
        If Not oInitData() Then Exit Sub
        For Each cmd As SqlOleDb.OleDbCommand In {edtForm.MainAdpt.SelectCommand, edtForm.MainAdpt.UpdateCommand, edtForm.MainAdpt.DeleteCommand, edtForm.MainAdpt.InsertCommand}
            If cmd IsNot Nothing Then cmd.Connection = pubConn
        Next
        ' Find clears this table before filling it, so the table must exist before the first Find.
        If edtForm.Mainds.Tables(myhashTab("MASTTAB")) Is Nothing Then edtForm.Mainds.Tables.Add(myhashTab("MASTTAB"))
        Find()
        dgvView.DataSource = edtForm.Mainds
        dgvView.DataMember = myhashTab("MASTTAB")
        ' Find clears the master table on every query, and the grid's current cell is reset at
        ' that moment.
        AddHandler edtForm.Mainds.Tables(CStr(myhashTab("MASTTAB"))).TableClearing, Sub() dgvView.CurrentCell = Nothing
        initGridColumns(myhashTab("BH"), myhashTab("MGRDTAB"), dgvView, pubEmpNo, edtForm.MultiChkBox, myhashTab("MGRDTAB"), myhashTab("T19") <> "1", myhashTab("T20") <> "1", True)
        Me.Tag = myhashTab("BH")
        ' pubEmpTrant "1" enables every action; otherwise each action needs its own module flag.
        ' For example, pubEmpTrant "0", T4 "1" and CANPRT "N" leave print and preview disabled.
        btnAdd.Enabled = pubEmpTrant = "1" Or myhashTab("T1") = "1"
        Button1.Enabled = pubEmpTrant = "1" Or myhashTab("T2") = "1"
        Button4.Enabled = (pubEmpTrant = "1" Or myhashTab("T4") = "1") And myhashTab("CANPRT") <> "N"
        Button2.Enabled = Button4.Enabled
        Button5.Enabled = False
        Button6.Enabled = False
        tsmSetup.Enabled = pubEmpTrant = "1" Or myhashTab("T8") = "1"
        tsmFormat.Enabled = pubEmpTrant = "1" Or myhashTab("T9") = "1"
        tsmDefShow.Enabled = tsmFormat.Enabled
        tsmRefresh.Enabled = pubEmpTrant = "1" Or myhashTab("T13") = "1"
        tsmExcel.Enabled = pubEmpTrant = "1" Or myhashTab("T14") = "1"
        btnFind.Enabled = pubEmpTrant = "1" Or myhashTab("T15") = "1"
        btnAdvance.Enabled = pubEmpTrant = "1" Or myhashTab("T16") = "1"
        tsmShare.Enabled = btnAdvance.Enabled
        AddHandler dgvView.RowPostPaint, AddressOf Me.RowPostPaint
        AddHandler dgvView.CellFormatting, AddressOf Me.CellFormatting
        AddHandler dgvView.DataError, AddressOf Me.grdDataError
        dgvView.AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue
        ' Not applies to the whole comparison. A user who is neither pubEmpTrant "1" nor granted
        ' T17 sees the form close after its data has already loaded.
        If Not myhashTab("T17") = "1" And Not (pubEmpTrant = "1") Then Me.Close()
    End Sub

    ' Runs the query: the rows of MGRDTAB whose key is among the SEARCHTABNAM rows that pass the
    ' restriction and the filter (strWhe, else the subclass's Buildwhe).
    Friend Sub Find(Optional ByVal strWhe As String = Nothing)
        pubStrTmp2 = " where (1=1)" & returnStr(edtForm.Limitwhe = "", "", " and " & edtForm.Limitwhe)
        ' When strWhe is Nothing, Buildwhe is used; an explicit empty string, as a cancelled
        ' advanced find returns, adds no filter. Buildwhe "a=1" with Limitwhe "(1=1)" gives "
        ' where (1=1) and (1=1) and (a=1)".
        pubStrTmp2 &= returnStr(readValue(IIf(strWhe Is Nothing, edtForm.Buildwhe, strWhe), "").Trim = "", "", " and (" & readValue(IIf(strWhe Is Nothing, edtForm.Buildwhe, strWhe), "").Trim & ")")
        ' The condition moves into a key subquery. With MASTKEY empty, CODENAM "sysbh" and
        ' SEARCHTABNAM "v", the clause becomes " where (1=1) and sysbh in (select sysbh from v
        ' where (1=1) and ...)".
        pubStrTmp2 = " where (1=1) and " & returnStr(readValue(myhashTab("MASTKEY"), "").Trim = "", "sysbh", myhashTab("MASTKEY")) & " in (select " & myhashTab("CODENAM") & " from " & myhashTab("SEARCHTABNAM") & pubStrTmp2 & ")"
        ' String.Replace is case-sensitive, so three spellings of the employee number are listed.
        ' Each value has its single quotes doubled so it can sit inside a quoted literal.
        For Each p As String() In {New String() {"@EmpNo", pubEmpNo}, New String() {"@EmpNO", pubEmpNo}, New String() {"@EMPNO", pubEmpNo}, New String() {"@EmpNam", pubEmpNam}, New String() {"@DepNo", pubDepNo}, New String() {"@DepNam", pubDepNam}, New String() {"@DepId", pubDepId}}
            pubStrTmp2 = pubStrTmp2.Replace(p(0), readValue(p(1), "").Replace("'", "''"))
        Next
        edtForm.Lastwhe = pubStrTmp2
        ' An empty Mainsel selects *. Buildord is appended as is, so it must carry its own "order
        ' by".
        edtForm.MainAdpt.SelectCommand.CommandText = "select " & returnStr(edtForm.Mainsel.Trim = "", "*", edtForm.Mainsel.Trim) & " from " & myhashTab("MGRDTAB") & pubStrTmp2 & " " & edtForm.Buildord
        edtForm.Mainds.Tables(myhashTab("MASTTAB")).Clear()
        ' The table is emptied first so earlier rows do not stay; for a module with ISBILL "T" it
        ' stays empty.
        If myhashTab("ISBILL") <> "T" Then edtForm.MainAdpt.Fill(edtForm.Mainds, myhashTab("MASTTAB"))
        If chkFormat.Checked Then
            dgvView.AutoResizeRows()
            dgvView.AutoResizeColumns()
        End If
    End Sub

    Private Sub btnFind_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFind.Click
        ' oInitData runs before every search, so the subclass can rebuild Buildwhe from the
        ' screen's fields.
        If oInitData() Then Find()
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then btnFind_Click(sender, e)
    End Sub

    Private Sub btnAdvance_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdvance.Click, tsmShare.Click
        ' The dialog runs before oInitData. Its condition, empty when cancelled, replaces Buildwhe
        ' for this search while the restriction still applies.
        Dim strWhe As String = edtForm.FindData(0, True)
        If oInitData() Then Find(strWhe)
    End Sub

    Private Sub chkDat_Click(ByVal sender As Object, ByVal e As EventArgs) Handles chkDat.Click
        dat1.Enabled = chkDat.Checked
        dat2.Enabled = chkDat.Checked
    End Sub

    Private Sub chkFormat_Click(ByVal sender As Object, ByVal e As EventArgs) Handles chkFormat.Click
        If chkFormat.Checked Then
            dgvView.AutoResizeColumns()
            dgvView.AutoResizeRows()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        closeAll(Me)
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Try
            If edtForm.SavData(0) Then MsgBox(readValue("数据已经成功保存!", ShowTyp))
        Catch ex As Exception
            MsgBox(readValue(ex.Message, ShowTyp))
            ' On any error the master table's pending edits are rejected, which returns the grid
            ' to the rows last accepted.
            edtForm.Mainds.Tables(myhashTab("MASTTAB")).RejectChanges()
        End Try
        closeAll(Me)
    End Sub

    ' The reports' 預覽 (preview, as 打印); screens that give Button2 a job of their own (销户)
    ' handle it themselves.
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        ' DeclaredOnly limits the lookup to the instance's own class. A subclass that declares its
        ' own private Button2_Click handles the button itself, so preview runs only when none is
        ' found.
        If Me.GetType.GetMethod("Button2_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.DeclaredOnly) Is Nothing Then Button4_Click(sender, e)
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click
        ' PrtData fills pubTempHash1, pubStrTmp1 and pubStrTmp2 with the data source, layout name
        ' and title before the viewer form is opened.
        If Not edtForm.PrtData(0) Then
            MsgBox(readValue("打印未成功執行!", ShowTyp))
            Exit Sub
        End If
        Dim cfrm As New ufrmShowRep
        cfrm.Show()
    End Sub

    Private Sub Button8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button8.Click
        cmsMenu.Show(Button8, New Point(0, Button8.Height))
    End Sub

    ' The menu's grid: the one right-clicked, else the report's grid.
    Private Function MenuGrid() As DataGridView
        ' SourceControl is the control the menu was opened for: either a right-clicked grid, or
        ' Button8 when opened from Button8_Click, in which case dgvView is used.
        Return If(TryCast(cmsMenu.SourceControl, DataGridView), dgvView)
    End Function

    Private Sub tsmExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmExcel.Click
        edtForm.ExpData(0, MenuGrid)
    End Sub

    Private Sub tsmiJust_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiJust.Click
        MenuGrid.AutoResizeRows()
        MenuGrid.AutoResizeColumns()
    End Sub

    Private Sub tsmShowOrder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmShowOrder.Click
        dgvMouseUp(MenuGrid, Nothing)
    End Sub

    Private Sub tsmFormat_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmFormat.Click
        If MsgBox(readValue("是否将当前表格样式设置为缺省(默认)显示样式？", ShowTyp), MsgBoxStyle.YesNo, readValue("确认", ShowTyp)) = MsgBoxResult.Yes Then edtForm.SavFormat(False, MenuGrid)
    End Sub

    Private Sub tsmDefShow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmDefShow.Click
        If MsgBox(readValue("是否恢复表格原始样式显示？", ShowTyp), MsgBoxStyle.YesNo, readValue("确认", ShowTyp)) = MsgBoxResult.Yes Then edtForm.SavFormat(True, MenuGrid)
    End Sub

    Private Sub tsmRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmRefresh.Click
        edtForm.RefreshScreen()
    End Sub

    Private Sub tsmSetup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmSetup.Click
        edtForm.SysSetup()
    End Sub

    ' A grid with span headers repaints its headers when scrolled or when a column is resized.
    Friend Sub dgvRefreshTitle(ByVal sender As Object, ByVal e As ScrollEventArgs)
        ' Span headers are painted cell by cell from the column widths, so the whole grid is
        ' invalidated to redraw every part of each span.
        CType(sender, DataGridView).Invalidate()
    End Sub

    Friend Sub ChangedColumnWidth(ByVal sender As Object, ByVal e As DataGridViewColumnEventArgs)
        CType(sender, DataGridView).Invalidate()
    End Sub

    ''' <summary>
    ''' Overridable hooks; the base versions report success.
    ''' </summary>
    Friend Overridable Function oInitData() As Boolean
        ' The base hooks report success, so a subclass that overrides none of them still searches,
        ' saves and deletes without extra checks.
        Return True
    End Function

    Friend Overridable Function oRefresh() As Boolean
        Return True
    End Function

    Friend Overridable Function oDelData() As Boolean
        Return True
    End Function

    Friend Overridable Function oSavData() As Boolean
        Return True
    End Function

    ' Lets the user choose among the layouts repNam1..3 (one alone is taken as is): the choice
    ' becomes PrintRepName, empty when cancelled.
    Friend Overridable Function oPrtData(Optional ByVal intStart As Integer = 10) As Boolean
        ' pubStrTmp3 starts from the current PrintRepName. With no second layout, repNam1 is taken
        ' without asking; otherwise whatever pubStrTmp3 holds after ufrmPrtkind closes becomes the
        ' choice.
        pubStrTmp3 = edtForm.PrintRepName
        If edtForm.repNam2 = "" Then
            pubStrTmp3 = edtForm.repNam1
        Else
            Dim frm As New ufrmPrtkind(edtForm.repNam1, edtForm.repfileNam1, edtForm.repNam2, edtForm.repfileNam2, edtForm.repNam3, edtForm.repfileNam3, "", "", "", "")
            frm.ShowDialog()
        End If
        edtForm.PrintRepName = pubStrTmp3
        Return pubStrTmp3 <> ""
    End Function

    Partial Public Class TFrmEdit
        Implements Model.IEditForm
        Friend Mainds As System.Data.DataSet
        Friend FormKind As Short
        Friend MultiChkBox As Boolean
        Friend MainAdpt As SqlOleDb.OleDbDataAdapter
        ''' <summary>
        ''' Mainsel is the column list, empty meaning *. Limitwhe is built in Shown, Buildwhe and
        ''' Buildord come from the subclass, and Lastwhe keeps the last complete where clause Find
        ''' produced.
        ''' </summary>
        Friend Mainsel As String = ""
        Friend Limitwhe As String = ""
        Friend Buildwhe As String = ""
        Friend Buildord As String = ""
        Friend Lastwhe As String = ""
        Friend PrintRepName As String = ""
        Friend repNam1 As String = "", repNam2 As String = "", repNam3 As String = ""
        Friend repfileNam1 As String = "", repfileNam2 As String = "", repfileNam3 As String = ""

        Private Function Frm() As ufrmRepOne
            ' Every TFrmEdit call acts on the active MDI child converted to ufrmRepOne. That child
            ' must be a ufrmRepOne, or the conversion throws.
            Return ufrmMain.ActiveMdiChild
        End Function

        Public Function AddData(ByVal blCopy As Boolean) As Boolean Implements Model.IEditForm.AddData
            Return True
        End Function

        Public Function SavData(ByVal intBH As Long) As Boolean Implements Model.IEditForm.SavData
            Return Frm.oSavData()
        End Function

        Public Function DelData(ByVal intBH As Long) As Boolean Implements Model.IEditForm.DelData
            Return Frm.oDelData()
        End Function

        Public Function ModData(ByVal intBH As Long) As Boolean Implements Model.IEditForm.ModData
            Return Frm.dgvView.CurrentRow IsNot Nothing
        End Function

        ' The report's data is the grid's table as shown, its totals row included.
        Public Function PrtData(ByVal intBH As Long) As Boolean Implements Model.IEditForm.PrtData
            Dim frmTmp As ufrmRepOne = Frm()
            ' Cleared first so that a cancelled or failed print leaves no data source from an
            ' earlier one.
            pubTempHash1.Clear()
            ' Or evaluates both sides left to right, so PrintRepName is checked after oPrtData has
            ' set it.
            If Not frmTmp.oPrtData(10) Or PrintRepName = "" Then Return False
            pubStrTmp1 = PrintRepName
            pubStrTmp2 = readValue("打印預覽——", ShowTyp) & frmTmp.myhashTab("MODNAM")
            Dim nameds As New ReportDataSource
            ' This name must match the data set name in the report definition for the viewer to
            ' bind the table.
            nameds.Name = "DataSet1"
            nameds.Value = Mainds.Tables(frmTmp.myhashTab("MASTTAB"))
            pubTempHash1.Add(1, nameds)
            Return True
        End Function

        Public Function ImpData(ByVal intBH As Long) As Boolean Implements Model.IEditForm.ImpData
            Return False
        End Function

        Public Function ExpData(ByVal intBH As Long, ByVal grdView As DataGridView) As Boolean Implements Model.IEditForm.ExpData
            Dim strFileName As String = expFileDialog()
            If strFileName.Trim = "" Then Return False
            intoExcel(Frm, grdView, Frm.Text, strFileName)
            Return True
        End Function

        ' The advanced find's condition on MGRDTAB, empty when cancelled.
        Public Function FindData(ByVal intBH As Long, Optional ByVal isMain As Boolean = True) As String Implements Model.IEditForm.FindData
            ' pubStrTmp1 is set to the grid table before the dialog opens. pubStrTmp2 is cleared
            ' first and is returned as the condition.
            pubStrTmp1 = Frm.myhashTab("MGRDTAB")
            pubStrTmp2 = ""
            Dim frmAdvance As New ufrmAdvance
            frmAdvance.Tag = Frm.Tag
            frmAdvance.ShowDialog()
            Return pubStrTmp2
        End Function

        Public Function SysSetup() As Boolean Implements Model.IEditForm.SysSetup
            pubTempHash1.Clear()
            ' The settings are copied into the shared pubTempHash1 before the setup dialog opens;
            ' clearing it first keeps Add from meeting a duplicate key.
            For Each k As Object In Frm.myhashTab.Keys
                pubTempHash1.Add(k, Frm.myhashTab(k))
            Next
            pubStrTmp1 = Frm.myhashTab("MGRDTAB")
            Dim frmSX As New ufrmSX
            frmSX.Tag = Frm.Tag
            frmSX.ShowDialog()
            Return True
        End Function

        Public Function SavFormat(ByVal blDel As Boolean, ByVal grdView As DataGridView) As Boolean Implements Model.IEditForm.SavFormat
            ' The layout is keyed by module BH, the grid's Tag, the employee and the grid's name.
            saveGridFormat(Frm.myhashTab("BH"), grdView.Tag.ToString.Trim, pubEmpNo, grdView.Name, grdView.Columns, blDel)
            MsgBox(returnStr(blDel, readValue("表格已恢复原始样式(重新打开方可见效)", ShowTyp), readValue("已将当前表格样式设置为缺省(默认)样式！", ShowTyp)))
            Return True
        End Function

        Public Function RefreshScreen() As Boolean Implements Model.IEditForm.RefreshScreen
            Return Frm.oRefresh()
        End Function
    End Class
End Class
