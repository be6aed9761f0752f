Option Explicit On
Imports SqlOleDb
Imports JalsaVio
Imports JalsaVio.sysUtils
''' <summary>
''' Form derived from ufrmTabOne that edits one master record together with up to five detail tables
''' named D1 to D5 in edtForm.Mainds. Each detail slot pairs a grid (grdEditN), an adapter
''' (adtEditN) and a column list (selZDN). A slot takes part only when its grid or adapter field has
''' been assigned; most checks test for Nothing. Per-slot settings come from myhashTab keys such as
''' TABn_ACT, DETTABn, DETKEYn and DGRDDETn. The Shown handler builds the grids and calls
''' resetDetdata to create empty tables. readDet then loads the rows for the key in lbSysbh,
''' oSavData writes that key into the detail rows and saves them, and oDelData removes the details
''' before the master.
''' </summary>
Public Class ufrmMore
    Inherits ufrmTabOne
    ''' <summary>
    ''' Selects the detail slot that oImpData imports into: 1 to 5 map to D1 to D5. Any other value
    ''' makes oImpData return False without opening a dialog.
    ''' </summary>
    Friend intIndex As Integer = 1
    ''' <summary>
    ''' Column lists placed after "select" in readDet and resetDetdata for tables D1 to D5. Each
    ''' must be set before either method runs for its slot, or the SELECT text has no column list.
    ''' </summary>
    Friend selZD1, selZD2, selZD3, selZD4, selZD5 As String
    ''' <summary>
    ''' A grid left as Nothing switches its slot off in oDelData, oSavData, readDet and the Shown
    ''' wiring. resetDetdata sets DataMember on the grid whenever the matching adapter exists, so
    ''' the grid and adapter of a slot are expected to be assigned together.
    ''' </summary>
    Friend grdEdit1, grdEdit2, grdEdit3, grdEdit4, grdEdit5 As DataGridView
    ''' <summary>
    ''' resetDetdata assigns pubConn to the Select, Update, Delete and Insert commands without
    ''' checking them, so an assigned adapter needs all four commands to exist by then.
    ''' </summary>
    Friend adtEdit1, adtEdit2, adtEdit3, adtEdit4, adtEdit5 As OleDbDataAdapter
    ''' <summary>
    ''' The master row is located with Rows.Find on the lbSysbh text, which needs a primary key on
    ''' the master table. If no row is found, nothing is deleted and False is returned. Otherwise
    ''' the detail tables are cleared and written first, in order D1 to D5, and only then is the
    ''' master row deleted and written. A slot whose adapter has no DeleteCommand is skipped, so its
    ''' rows are neither marked nor sent.
    ''' </summary>
    Friend Overrides Function oDelData() As Boolean
        Dim rowMain, rowdet As DataRow
        rowMain = edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Rows.Find(lbSysbh.Text.Trim)
        If Not rowMain Is Nothing Then
            If Not grdEdit1 Is Nothing And Not adtEdit1 Is Nothing Then
                If Not adtEdit1.DeleteCommand Is Nothing Then
                    ' Select() with no filter returns an array copy of the rows, so marking rows
                    ' Deleted does not disturb the loop that walks that array.
                    For Each rowdet In edtForm.Mainds.Tables("D1").Select()
                        rowdet.Delete()
                    Next
                    ' Update sends one DELETE for each row marked Deleted and accepts each row
                    ' that succeeds. An exception from the database leaves the method before the
                    ' master row is touched.
                    adtEdit1.Update(edtForm.Mainds, "D1")
                End If
            End If
            If Not grdEdit2 Is Nothing And Not adtEdit2 Is Nothing Then
                If Not adtEdit2.DeleteCommand Is Nothing Then
                    For Each rowdet In edtForm.Mainds.Tables("D2").Rows
                        rowdet.Delete()
                    Next
                    adtEdit2.Update(edtForm.Mainds, "D2")
                End If
            End If
            If Not grdEdit3 Is Nothing And Not adtEdit3 Is Nothing Then
                If Not adtEdit3.DeleteCommand Is Nothing Then
                    For Each rowdet In edtForm.Mainds.Tables("D3").Rows
                        rowdet.Delete()
                    Next
                    adtEdit3.Update(edtForm.Mainds, "D3")
                End If
            End If
            If Not grdEdit4 Is Nothing And Not adtEdit4 Is Nothing Then
                If Not adtEdit4.DeleteCommand Is Nothing Then
                    For Each rowdet In edtForm.Mainds.Tables("D4").Rows
                        rowdet.Delete()
                    Next
                    adtEdit4.Update(edtForm.Mainds, "D4")
                End If
            End If
            If Not grdEdit5 Is Nothing And Not adtEdit5 Is Nothing Then
                If Not adtEdit5.DeleteCommand Is Nothing Then
                    For Each rowdet In edtForm.Mainds.Tables("D5").Rows
                        rowdet.Delete()
                    Next
                    adtEdit5.Update(edtForm.Mainds, "D5")
                End If
            End If
            ' The master row is deleted only after every enabled detail slot has been written.
            rowMain.Delete()
            ' The table name is read from MASTTAB, so MainAdpt's DeleteCommand must target that
            ' same table.
            edtForm.MainAdpt.Update(edtForm.Mainds, CStr(myhashTab("MASTTAB")))
            ' Accepts whatever pending state is left on the master table after Update, so the grid
            ' no longer shows the deleted row.
            edtForm.Mainds.Tables.Item(myhashTab("MASTTAB")).AcceptChanges()
            dgvView.Refresh()
            ' Refresh invalidates the grid, and Update makes it repaint at once, before the method
            ' returns.
            dgvView.Update()
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' A slot is saved when its grid exists and its TABn_ACT text contains "ins", "del" or "udp"
    ''' (case-sensitive substring match). For example, "sel,ins" qualifies, while "sel" alone skips
    ''' the slot, so edits made in that grid are never written. The master record is not written
    ''' here. The method always returns True, and any exception from Update propagates to the
    ''' caller.
    ''' </summary>
    Friend Overrides Function oSavData() As Boolean
        Dim rowdet As DataRow
        If (Not grdEdit1 Is Nothing And (myhashTab("TAB1_ACT").ToString.Trim.IndexOf("ins") >= 0 Or myhashTab("TAB1_ACT").ToString.Trim.IndexOf("del") >= 0 Or myhashTab("TAB1_ACT").ToString.Trim.IndexOf("udp") >= 0)) Then
            '从明细表，获取新增的记录
            For Each rowdet In edtForm.Mainds.Tables("D1").Rows
                ' Fields of a row in the Deleted state cannot be assigned, so those rows only take
                ' part through Update.
                If (rowdet.RowState <> DataRowState.Deleted) Then
                    ' Writes the current master key into the link column: DETKEYn when it is set,
                    ' otherwise "BH". For example, with lbSysbh showing "125", every live D1 row
                    ' gets 125. This links rows that were added before the master key was known.
                    rowdet.Item(IIf(myhashTab("DETKEY1").ToString = "", "BH", myhashTab("DETKEY1").ToString)) = lbSysbh.Text.Trim
                End If
            Next
            ' Update issues an INSERT, UPDATE or DELETE for each row according to its RowState.
            adtEdit1.Update(edtForm.Mainds, "D1")
        End If
        If (Not grdEdit2 Is Nothing And (myhashTab("TAB2_ACT").ToString.Trim.IndexOf("ins") >= 0 Or myhashTab("TAB2_ACT").ToString.Trim.IndexOf("del") >= 0 Or myhashTab("TAB2_ACT").ToString.Trim.IndexOf("udp") >= 0)) Then
            '从明细表，获取新增的记录
            For Each rowdet In edtForm.Mainds.Tables("D2").Rows
                If (rowdet.RowState <> DataRowState.Deleted) Then
                    rowdet.Item(IIf(myhashTab("DETKEY2").ToString = "", "BH", myhashTab("DETKEY2").ToString)) = lbSysbh.Text.Trim
                End If
            Next
            adtEdit2.Update(edtForm.Mainds, "D2")
        End If
        If (Not grdEdit3 Is Nothing And (myhashTab("TAB3_ACT").ToString.Trim.IndexOf("ins") >= 0 Or myhashTab("TAB3_ACT").ToString.Trim.IndexOf("del") >= 0 Or myhashTab("TAB3_ACT").ToString.Trim.IndexOf("udp") >= 0)) Then
            '从明细表，获取新增的记录
            For Each rowdet In edtForm.Mainds.Tables("D3").Rows
                If (rowdet.RowState <> DataRowState.Deleted) Then
                    rowdet.Item(IIf(myhashTab("DETKEY3").ToString = "", "BH", myhashTab("DETKEY3").ToString)) = lbSysbh.Text.Trim
                End If
            Next
            adtEdit3.Update(edtForm.Mainds, "D3")
        End If
        If (Not grdEdit4 Is Nothing And (myhashTab("TAB4_ACT").ToString.Trim.IndexOf("ins") >= 0 Or myhashTab("TAB4_ACT").ToString.Trim.IndexOf("del") >= 0 Or myhashTab("TAB4_ACT").ToString.Trim.IndexOf("udp") >= 0)) Then
            '从明细表，获取新增的记录
            For Each rowdet In edtForm.Mainds.Tables("D4").Rows
                If (rowdet.RowState <> DataRowState.Deleted) Then
                    rowdet.Item(IIf(myhashTab("DETKEY4").ToString = "", "BH", myhashTab("DETKEY4").ToString)) = lbSysbh.Text.Trim
                End If
            Next
            adtEdit4.Update(edtForm.Mainds, "D4")
        End If
        If (Not grdEdit5 Is Nothing And (myhashTab("TAB5_ACT").ToString.Trim.IndexOf("ins") >= 0 Or myhashTab("TAB5_ACT").ToString.Trim.IndexOf("del") >= 0 Or myhashTab("TAB5_ACT").ToString.Trim.IndexOf("udp") >= 0)) Then
            '从明细表，获取新增的记录
            For Each rowdet In edtForm.Mainds.Tables("D5").Rows
                If (rowdet.RowState <> DataRowState.Deleted) Then
                    rowdet.Item(IIf(myhashTab("DETKEY5").ToString = "", "BH", myhashTab("DETKEY5").ToString)) = lbSysbh.Text.Trim
                End If
            Next
            adtEdit5.Update(edtForm.Mainds, "D5")
        End If
        Return True
    End Function
    ''' <summary>
    ''' intStart is not used. The report chooser opens only when both the first and second report
    ''' names are non-empty, so a form with a single report shows nothing. PrintRepName is saved in
    ''' pubStrTmp3 and written back after the dialog, so it keeps the value it had before the call.
    ''' The method always returns True.
    ''' </summary>
    Friend Overrides Function oPrtData(Optional ByVal intStart As Integer = 10) As Boolean
        pubStrTmp3 = edtForm.PrintRepName
        If edtForm.repNam1 <> "" And edtForm.repNam2 <> "" Then
            ' Passes all five report name and file pairs. The third to fifth pairs may be empty.
            Dim sf As New ufrmPrtkind(edtForm.repNam1, edtForm.repfileNam1, edtForm.repNam2, edtForm.repfileNam2, edtForm.repNam3, edtForm.repfileNam3, edtForm.repNam4, edtForm.repfileNam4, edtForm.repNam5, edtForm.repfileNam5)
            sf.ShowDialog()
        End If
        edtForm.PrintRepName = pubStrTmp3
        Return True
    End Function
    ''' <summary>
    ''' A CommandTimeout of 0 makes an OleDb command wait without limit. Each command is checked on
    ''' its own because an adapter may lack some of them. The method always returns True, and
    ''' btnDetFind depends on that to run its search.
    ''' </summary>
    Friend Overrides Function oInitData() As Boolean
        If Not adtEdit1 Is Nothing Then
            If Not adtEdit1.SelectCommand Is Nothing Then
                adtEdit1.SelectCommand.CommandTimeout = 0
            End If
            If Not adtEdit1.DeleteCommand Is Nothing Then
                adtEdit1.DeleteCommand.CommandTimeout = 0
            End If
            If Not adtEdit1.UpdateCommand Is Nothing Then
                adtEdit1.UpdateCommand.CommandTimeout = 0
            End If
            If Not adtEdit1.InsertCommand Is Nothing Then
                adtEdit1.InsertCommand.CommandTimeout = 0
            End If
        End If
        If Not adtEdit2 Is Nothing Then
            If Not adtEdit2.SelectCommand Is Nothing Then
                adtEdit2.SelectCommand.CommandTimeout = 0
            End If
            If Not adtEdit2.DeleteCommand Is Nothing Then
                adtEdit2.DeleteCommand.CommandTimeout = 0
            End If
            If Not adtEdit2.UpdateCommand Is Nothing Then
                adtEdit2.UpdateCommand.CommandTimeout = 0
            End If
            If Not adtEdit2.InsertCommand Is Nothing Then
                adtEdit2.InsertCommand.CommandTimeout = 0
            End If
        End If
        If Not adtEdit3 Is Nothing Then
            If Not adtEdit3.SelectCommand Is Nothing Then
                adtEdit3.SelectCommand.CommandTimeout = 0
            End If
            If Not adtEdit3.DeleteCommand Is Nothing Then
                adtEdit3.DeleteCommand.CommandTimeout = 0
            End If
            If Not adtEdit3.UpdateCommand Is Nothing Then
                adtEdit3.UpdateCommand.CommandTimeout = 0
            End If
            If Not adtEdit3.InsertCommand Is Nothing Then
                adtEdit3.InsertCommand.CommandTimeout = 0
            End If
        End If
        If Not adtEdit4 Is Nothing Then
            If Not adtEdit4.SelectCommand Is Nothing Then
                adtEdit4.SelectCommand.CommandTimeout = 0
            End If
            If Not adtEdit4.DeleteCommand Is Nothing Then
                adtEdit4.DeleteCommand.CommandTimeout = 0
            End If
            If Not adtEdit4.UpdateCommand Is Nothing Then
                adtEdit4.UpdateCommand.CommandTimeout = 0
            End If
            If Not adtEdit4.InsertCommand Is Nothing Then
                adtEdit4.InsertCommand.CommandTimeout = 0
            End If
        End If
        If Not adtEdit5 Is Nothing Then
            If Not adtEdit5.SelectCommand Is Nothing Then
                adtEdit5.SelectCommand.CommandTimeout = 0
            End If
            If Not adtEdit5.DeleteCommand Is Nothing Then
                adtEdit5.DeleteCommand.CommandTimeout = 0
            End If
            If Not adtEdit5.UpdateCommand Is Nothing Then
                adtEdit5.UpdateCommand.CommandTimeout = 0
            End If
            If Not adtEdit5.InsertCommand Is Nothing Then
                adtEdit5.InsertCommand.CommandTimeout = 0
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Hook that oImpData calls with different flags. Flag 15 is a blocking message; flag 10 is a
    ''' column filter that also takes the source and destination; flags 1 to 6 are field names and
    ''' fill rules; flag 20 runs after an import. Returning "" for every flag means no block, a
    ''' filter of "(1=1)", no extra fields written, and no follow-up action.
    ''' </summary>
    Friend Overrides Function getImpcond(ByVal intflag As Integer, Optional ByVal strSour As String = "", Optional ByVal strDest As String = "") As String
        Return ""
    End Function
    ''' <summary>
    ''' Imports rows into the detail slot chosen by intIndex. The method first counts the import
    ''' definitions stored for this form and table; with none, it returns False. ufrmSelect then
    ''' runs and its choice is read from pubStrTmp1 and pubStrTmp2, and ufrmShowsel runs and its
    ''' choice is read from pubTempHash1 (grid rows) and pubTempHash2 (column names). The selected
    ''' rows are copied into DsMain. The new rows are Added only in memory until oSavData runs for
    ''' that slot.
    ''' </summary>
    Friend Overrides Function oImpData() As Boolean
        Dim srcFldNam, dstFldNam, dstTabnam As String
        Dim impFld As Integer
        ' A non-empty result for flag 15 is shown as a message and cancels the import.
        If getImpcond(15) <> "" Then
            MsgBox(readValue(getImpcond(15), ShowTyp))
            Return False
        End If
        ' Maps intIndex to the table and the config key. For example, intIndex = 3 targets D3 and
        ' counts the definitions whose dtab equals DETTAB3.
        If intIndex = 1 Then
            dstTabnam = "D1"
            ' Counts the distinct impnam values in tbsyssource where modh is this form's Tag,
            ' avaid is 'T', and dtab is the configured detail table. Zero skips straight to
            ' returning False.
            impFld = CInt(getFieldValue("tbsyssource", "count(distinct impnam)", " where (modh=" & AddYh(Me.Tag.ToString.Trim, 3) & ") and (avaid='T') and (dtab=" & AddYh(CStr(myhashTab("DETTAB1")), 3) & ")"))
        Else
            If intIndex = 2 Then
                dstTabnam = "D2"
                impFld = CInt(getFieldValue("tbsyssource", "count(distinct impnam)", " where (modh=" & AddYh(Me.Tag.ToString.Trim, 3) & ") and (avaid='T') and (dtab=" & AddYh(CStr(myhashTab("DETTAB2")), 3) & ")"))
            Else
                If intIndex = 3 Then
                    dstTabnam = "D3"
                    impFld = CInt(getFieldValue("tbsyssource", "count(distinct impnam)", " where (modh=" & AddYh(Me.Tag.ToString.Trim, 3) & ") and (avaid='T') and (dtab=" & AddYh(CStr(myhashTab("DETTAB3")), 3) & ")"))
                Else
                    If intIndex = 4 Then
                        dstTabnam = "D4"
                        impFld = CInt(getFieldValue("tbsyssource", "count(distinct impnam)", " where (modh=" & AddYh(Me.Tag.ToString.Trim, 3) & ") and (avaid='T') and (dtab=" & AddYh(CStr(myhashTab("DETTAB4")), 3) & ")"))
                    Else
                        If intIndex = 5 Then
                            dstTabnam = "D5"
                            impFld = CInt(getFieldValue("tbsyssource", "count(distinct impnam)", " where (modh=" & AddYh(Me.Tag.ToString.Trim, 3) & ") and (avaid='T') and (dtab=" & AddYh(CStr(myhashTab("DETTAB5")), 3) & ")"))
                        Else
                            ' An out-of-range intIndex gives a count of 0, so no dialog opens.
                            impFld = 0
                            dstTabnam = ""
                        End If
                    End If
                End If
            End If
        End If
        If impFld > 0 Then
            Dim i, j As Integer
            Dim rowView As DataGridViewRow
            Dim rowNew As DataRow
            ' The shared strings are cleared first so that, after ufrmSelect closes, an empty
            ' value means nothing was chosen.
            pubStrTmp1 = ""
            pubStrTmp2 = ""
            pubStrTmp3 = ""
            Dim sf As New ufrmSelect
            sf.Tag = Me.Tag
            sf.ShowDialog()
            ' The row and column collections are emptied after the first dialog and before the
            ' second, so only ufrmShowsel's selections are used.
            pubTempHash1.Clear()
            pubTempHash2.Clear()
            If pubStrTmp1 <> "" And pubStrTmp2 <> "" Then
                Dim ff As New ufrmShowsel
                ff.Tag = Me.Tag
                ff.vSour = pubStrTmp1
                ff.vDest = pubStrTmp2
                ' The filter hook is given the chosen source and destination. Its result goes
                ' through pubStrTmp3 into colWhe.
                pubStrTmp3 = getImpcond(10, pubStrTmp1, pubStrTmp2)
                ' A source of "1" or "2" locks the matching index in the selection dialog;
                ' anything else gives 0.
                If pubStrTmp1.Trim = "1" Then
                    ff.LockIndex = 1
                Else
                    If pubStrTmp1.Trim = "2" Then
                        ff.LockIndex = 2
                    Else
                        ff.LockIndex = 0
                    End If
                End If
                ' Cleared after the dialog has been given its source. The success test and the
                ' return value below are therefore true only if ufrmShowsel writes pubStrTmp1
                ' again.
                pubStrTmp1 = ""
                ' Formatting is allowed when pubEmpTrant is "1" or the T9 setting is "1".
                ff.CanFormat = (pubEmpTrant = "1" Or myhashTab("T9") = "1")
                ' "(1=1)" is true for every row, so a blank filter from the hook shows all source
                ' rows.
                ff.colWhe = IIf(pubStrTmp3.Trim = "", "(1=1)", pubStrTmp3)
                Dim impdta, srcdtrow, srcdtSqe, dstdtSqe As String
                ' All six settings are read before the dialog opens: a target field name paired
                ' with a value rule, three pairs in total.
                impdta = getImpcond(1) : srcdtrow = getImpcond(4)
                srcdtSqe = getImpcond(2) : dstdtSqe = getImpcond(5) : srcFldNam = getImpcond(3) : dstFldNam = getImpcond(6)
                ff.ShowDialog()
                ' Unless pubStrTmp3 is "T" after the dialog, choosing any columns replaces the
                ' destination's current rows instead of appending to them.
                If pubStrTmp3 <> "T" And pubTempHash2.Count > 0 Then
                    ' The loop walks an array copy of the rows. Delete removes an Added row from
                    ' the collection but only marks a loaded row, so the early exit fires only
                    ' once the collection is really empty.
                    For Each rowNew In DsMain.Tables(dstTabnam).Select()
                        rowNew.Delete()
                        If DsMain.Tables(dstTabnam).Rows.Count = 0 Then
                            Exit For
                        End If
                    Next
                End If
                ' pubTempHash1 and pubTempHash2 are read with 1-based keys (i + 1, j + 1) while
                ' the loops count from 0. For each selected source row, one new destination row is
                ' built.
                For i = 0 To pubTempHash1.Count - 1
                    rowView = CType(pubTempHash1.Item(i + 1), DataGridViewRow)
                    rowNew = DsMain.Tables(dstTabnam).NewRow
                    For j = 0 To pubTempHash2.Count - 1
                        ' Copies only the columns named in pubTempHash2 that exist in the source
                        ' row and have a non-blank name. Each value is passed through readValue
                        ' and stored as a string.
                        If Not rowView.Cells.Item(pubTempHash2.Item(j + 1)) Is Nothing Then
                            If pubTempHash2.Item(j + 1).ToString.Trim <> "" Then
                                rowNew.Item(pubTempHash2.Item(j + 1)) = readValue(rowView.Cells.Item(pubTempHash2.Item(j + 1)).value, "").ToString
                            End If
                        End If
                    Next
                    If impdta.Trim <> "" Then
                        ' A rule of "line" stores a running line number, which is the row count
                        ' before this row is added, plus 1. For example, with 3 rows already
                        ' present, the new rows get 4, then 5, and so on. Any other rule text is
                        ' stored as a constant.
                        rowNew.Item(impdta) = IIf(srcdtrow.Trim = "line", DsMain.Tables(dstTabnam).Rows.Count + 1, srcdtrow.Trim)
                    End If
                    If srcdtSqe.Trim <> "" Then
                        rowNew.Item(srcdtSqe) = IIf(dstdtSqe.Trim = "line", DsMain.Tables(dstTabnam).Rows.Count + 1, dstdtSqe.Trim)
                    End If
                    If srcFldNam.Trim <> "" Then
                        rowNew.Item(srcFldNam) = IIf(dstFldNam.Trim = "line", DsMain.Tables(dstTabnam).Rows.Count + 1, dstFldNam.Trim)
                    End If
                    ' Rows.Add puts the row in the Added state. It reaches the database only when
                    ' oSavData saves this slot.
                    DsMain.Tables(dstTabnam).Rows.Add(rowNew)
                Next
            End If
            ' The follow-up hook runs only after an import that reports success. Its return value
            ' is not used.
            If pubStrTmp1 <> "" And pubStrTmp2 <> "" And pubTempHash1.Count > 0 Then
                getImpcond(20)
            End If
            Return pubStrTmp1 <> "" And pubStrTmp2 <> "" And pubTempHash1.Count > 0
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' With AUTOBH set to "1", a new number from GetNewNO(10) is put in the key box. resetDetdata
    ''' then empties every detail table so the new record starts without detail rows.
    ''' </summary>
    Friend Overrides Function oAddData() As Boolean
        If myhashTab("AUTOBH") = "1" Then
            edtForm.StrbhControl.Text = edtForm.GetNewNO(10)
        End If
        resetDetdata()
        Return True
    End Function
    ''' <summary>
    ''' Ignores double-clicks on no row and on the grid's placeholder row for new entries. readDet
    ''' uses the key shown in lbSysbh, not the clicked row directly.
    ''' </summary>
    Friend Sub dgvView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvView.DoubleClick
        If dgvView.CurrentRow Is Nothing Then
            Exit Sub
        End If
        If dgvView.CurrentRow.IsNewRow Then
            Exit Sub
        End If
        readDet()
    End Sub
    ''' <summary>
    ''' Prepares the form once it is visible: date pickers, the year list, the detail grids, the
    ''' search grid and the date-filter controls. If Year(Today) is Y, the year list holds Y down to
    ''' Y-4, and Y is selected.
    ''' </summary>
    Private Sub ufrmMore_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        DatDetCx1.Enabled = True
        DatDetCx2.Enabled = True
        DatDetCx1.Format = DateTimePickerFormat.Custom
        DatDetCx2.Format = DateTimePickerFormat.Custom
        DatDetCx1.CustomFormat = "yyyy-MM-dd"
        DatDetCx2.CustomFormat = "yyyy-MM-dd"
        cmbYear.DropDownStyle = ComboBoxStyle.DropDownList
        cmbYear.Items.Add(Year(Today))
        cmbYear.Items.Add(Year(Today) - 1)
        cmbYear.Items.Add(Year(Today) - 2)
        cmbYear.Items.Add(Year(Today) - 3)
        cmbYear.Items.Add(Year(Today) - 4)
        cmbYear.SelectedIndex = 0
        rmvDetail.isMergeModel = True

        If Not grdEdit1 Is Nothing Then '明细1
            grdEdit1.Columns.Clear()
            grdEdit1.Tag = myhashTab("DGRDDET1")
            '初始化表头
            initGridColumns(CLng(myhashTab("BH")), CStr(myhashTab("DGRDDET1")), grdEdit1, pubEmpNo, edtForm.MultiChkBox, "(isshow=1)", myhashTab("T19") <> "1", myhashTab("T20") <> "1", True)
            grdEdit1.ContextMenuStrip = cmsMenu
            grdEdit1.RowsDefaultCellStyle.BackColor = Color.White
            grdEdit1.AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue
            AddHandler grdEdit1.RowPostPaint, AddressOf RowPostPaint
            AddHandler grdEdit1.CellFormatting, AddressOf CellFormatting

            RemoveHandler grdEdit1.MouseUp, AddressOf GridMouseUp   '以免重复执行
            AddHandler grdEdit1.MouseUp, AddressOf GridMouseUp
        End If
        If Not grdEdit2 Is Nothing Then '明细2
            grdEdit2.Columns.Clear()
            grdEdit2.Tag = myhashTab("DGRDDET2")
            '初始化表头
            initGridColumns(CLng(myhashTab("BH")), CStr(myhashTab("DGRDDET2")), grdEdit2, pubEmpNo, edtForm.MultiChkBox, "(col2=1)", myhashTab("T19") <> "1", myhashTab("T20") <> "1", True)
            grdEdit2.ContextMenuStrip = cmsMenu
            grdEdit2.RowsDefaultCellStyle.BackColor = Color.White
            grdEdit2.AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue
            RemoveHandler grdEdit2.RowPostPaint, AddressOf RowPostPaint
            AddHandler grdEdit2.RowPostPaint, AddressOf RowPostPaint

            RemoveHandler grdEdit2.CellFormatting, AddressOf CellFormatting
            AddHandler grdEdit2.CellFormatting, AddressOf CellFormatting

            RemoveHandler grdEdit2.MouseUp, AddressOf GridMouseUp
            AddHandler grdEdit2.MouseUp, AddressOf GridMouseUp
        End If
        If Not grdEdit3 Is Nothing Then '明细3
            grdEdit3.Columns.Clear()
            grdEdit3.Tag = myhashTab("DGRDDET3")
            '初始化表头
            initGridColumns(CLng(myhashTab("BH")), CStr(myhashTab("DGRDDET3")), grdEdit3, pubEmpNo, edtForm.MultiChkBox, "(col3=1)", myhashTab("T19") <> "1", myhashTab("T20") <> "1", True)
            grdEdit3.ContextMenuStrip = cmsMenu
            grdEdit3.RowsDefaultCellStyle.BackColor = Color.White
            grdEdit3.AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue
            RemoveHandler grdEdit3.RowPostPaint, AddressOf RowPostPaint
            AddHandler grdEdit3.RowPostPaint, AddressOf RowPostPaint

            RemoveHandler grdEdit3.CellFormatting, AddressOf CellFormatting
            AddHandler grdEdit3.CellFormatting, AddressOf CellFormatting

            RemoveHandler grdEdit3.MouseUp, AddressOf GridMouseUp
            AddHandler grdEdit3.MouseUp, AddressOf GridMouseUp

        End If
        If Not grdEdit4 Is Nothing Then '明细4
            grdEdit4.Columns.Clear()
            grdEdit4.Tag = myhashTab("DGRDDET4")
            '初始化表头
            initGridColumns(CLng(myhashTab("BH")), CStr(myhashTab("DGRDDET4")), grdEdit4, pubEmpNo, edtForm.MultiChkBox, "(col4=1)", myhashTab("T19") <> "1", myhashTab("T20") <> "1", True)
            grdEdit4.ContextMenuStrip = cmsMenu
            grdEdit4.RowsDefaultCellStyle.BackColor = Color.White
            grdEdit4.AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue
            RemoveHandler grdEdit4.RowPostPaint, AddressOf RowPostPaint
            RemoveHandler grdEdit4.CellFormatting, AddressOf CellFormatting
            AddHandler grdEdit4.RowPostPaint, AddressOf RowPostPaint
            AddHandler grdEdit4.CellFormatting, AddressOf CellFormatting


            RemoveHandler grdEdit4.MouseUp, AddressOf GridMouseUp
            AddHandler grdEdit4.MouseUp, AddressOf GridMouseUp

        End If
        If Not grdEdit5 Is Nothing Then '明细5
            grdEdit5.Columns.Clear()
            grdEdit5.Tag = myhashTab("DGRDDET5")
            '初始化表头
            initGridColumns(CLng(myhashTab("BH")), CStr(myhashTab("DGRDDET5")), grdEdit5, pubEmpNo, edtForm.MultiChkBox, "(col5=1)", myhashTab("T19") <> "1", myhashTab("T20") <> "1", True)
            grdEdit5.ContextMenuStrip = cmsMenu
            grdEdit5.RowsDefaultCellStyle.BackColor = Color.White
            grdEdit5.AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue
            RemoveHandler grdEdit5.RowPostPaint, AddressOf RowPostPaint
            RemoveHandler grdEdit5.CellFormatting, AddressOf CellFormatting

            AddHandler grdEdit5.RowPostPaint, AddressOf RowPostPaint
            AddHandler grdEdit5.CellFormatting, AddressOf CellFormatting
            RemoveHandler grdEdit5.MouseUp, AddressOf GridMouseUp
            AddHandler grdEdit5.MouseUp, AddressOf GridMouseUp

        End If
        ' An empty SEARCHTABNAM turns the search grid off and hides its three lookup panels.
        If CStr(myhashTab("SEARCHTABNAM").ToString) <> "" Then
            rmvDetail.ContextMenuStrip = cmsMenu '右键菜单
            rmvDetail.RowsDefaultCellStyle.BackColor = Color.White
            rmvDetail.AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue
            AddHandler rmvDetail.RowPostPaint, AddressOf RowPostPaint
            AddHandler rmvDetail.CellFormatting, AddressOf CellFormatting
            RemoveHandler rmvDetail.MouseUp, AddressOf GridMouseUp
            AddHandler rmvDetail.MouseUp, AddressOf GridMouseUp
        Else
            Me.pnlDetlook1.Visible = False
            Me.pnlDetlook2.Visible = False
            Me.pnlDetlook3.Visible = False
        End If

        ' Creates the empty D1 to D5 tables and binds each grid's DataMember before the DataError
        ' handlers are attached.
        resetDetdata()
        If Not grdEdit1 Is Nothing Then
            AddHandler grdEdit1.DataError, AddressOf grdDataError '删除误操作
        End If
        If Not grdEdit2 Is Nothing Then
            AddHandler grdEdit2.DataError, AddressOf grdDataError '删除误操作
        End If
        If Not grdEdit3 Is Nothing Then
            AddHandler grdEdit3.DataError, AddressOf grdDataError '删除误操作
        End If
        If Not grdEdit4 Is Nothing Then
            AddHandler grdEdit4.DataError, AddressOf grdDataError '删除误操作
        End If
        If Not grdEdit5 Is Nothing Then
            AddHandler grdEdit5.DataError, AddressOf grdDataError '删除误操作
        End If
        ' The current tab page is saved, page 2 is selected while the date controls and search
        ' grid are configured, and the saved page is restored afterwards.
        Dim inti As Integer = tcMain.SelectedIndex
        tcMain.SelectedIndex = 2
        ' Without a DETDAT column there is no date filter, so its controls are hidden and
        ' unchecked. Calling chkDatdet_Click directly then disables both pickers.
        If readValue(myhashTab("DETDAT"), "") = "" Then
            pnlYue.Visible = False
            chkYue.Checked = False
            chkYue.Visible = False
            chkDatCX.Visible = False
            DatDetCx1.Visible = False
            DatDetCx2.Visible = False
            Label1.Visible = False
            chkDatCX.Checked = False
            chkDatCX.Enabled = False
            chkDatdet_Click(chkDatCX, e)
        Else
            ' The default range runs from the first of this month to today. For example, on day
            ' 17, AddDays(1 - 17) moves back 16 days to day 1.
            DatDetCx1.Value = Today.AddDays(1 - Today.Day)
            DatDetCx2.Value = Today.Date
        End If
        If CStr(myhashTab("SEARCHTABNAM").ToString) <> "" Then
            rmvDetail.DataSource = edtForm.Mainds
            rmvDetail.Tag = myhashTab("SEARCHTABNAM")
            ' "where 1=2" returns no rows, but Fill still creates the table and its columns in
            ' Mainds, so the search grid can bind to it. Clear then empties it.
            edtForm.MainAdpt.SelectCommand.CommandText = "select * from " & myhashTab("SEARCHTABNAM").ToString & " where 1=2"
            edtForm.MainAdpt.Fill(edtForm.Mainds, CStr(myhashTab("SEARCHTABNAM").ToString))
            rmvDetail.DataMember = (myhashTab("SEARCHTABNAM").ToString)
            edtForm.Mainds.Tables(myhashTab("SEARCHTABNAM").ToString).Clear()
            rmvDetail.Columns.Clear()
            '初始化表头
            initGridColumns(CLng(myhashTab("BH")), CStr(myhashTab("SEARCHTABNAM")), rmvDetail, pubEmpNo, edtForm.MultiChkBox, "(1=1)", myhashTab("T19") <> "1", myhashTab("T20") <> "1", True)

            ' The search grid is only for viewing; edits go through the detail grids.
            rmvDetail.ReadOnly = True
        End If
        tcMain.SelectedIndex = inti

        ' The checkbox captions are localized through readValue with ShowTyp.
        chkYue.Text = readValue(CStr("本年月份"), ShowTyp)
        chkAutof.Text = readValue(chkFormat.Text, ShowTyp)
        pnlDet.BringToFront()
        Me.dat.BringToFront()
    End Sub
    ''' <summary>
    ''' For each slot that has a grid and a TABn_ACT value containing "sel", the method clears the
    ''' table and builds a SELECT text. It picks rows whose link column (DETKEYn, or BH when empty)
    ''' equals the lbSysbh text, adds any SHOWDETWHEn condition, substitutes the current user's
    ''' values for placeholders, and fills the table. The key is inserted without quotes. For
    ''' example, selZD2 "*", DETTAB2 "T", an empty DETKEY2 and key 125 give "select * from T where
    ''' BH=125".
    ''' </summary>
    Private Sub readDet()
        '初始化各个表格的选择语句，可能存在组装的问题
        If Not grdEdit1 Is Nothing And myhashTab("TAB1_ACT").ToString.Trim.IndexOf("sel") >= 0 Then
            edtForm.Mainds.Tables("D1").Clear()
            ' Only slot 1 reads from DGRDDET1 when that setting is non-empty. Slots 2 to 5 always
            ' read from DETTABn.
            adtEdit1.SelectCommand.CommandText = "select " & selZD1 & " from " & IIf(myhashTab("DGRDDET1").ToString = "", myhashTab("DETTAB1").ToString, myhashTab("DGRDDET1").ToString) & " where " & IIf(myhashTab("DETKEY1").ToString = "", "BH", myhashTab("DETKEY1").ToString) & "=" & lbSysbh.Text.Trim & returnStr(myhashTab("SHOWDETWHE1").trim = "", "", " and " & myhashTab("SHOWDETWHE1").trim)
            ' Replace is case-sensitive, so only the exact spellings listed are substituted. Slot
            ' 2 also handles "@EmpNO".
            adtEdit1.SelectCommand.CommandText = adtEdit1.SelectCommand.CommandText.Replace("@EmpNo", pubEmpNo)
            adtEdit1.SelectCommand.CommandText = adtEdit1.SelectCommand.CommandText.Replace("@EmpNam", pubEmpNam)
            adtEdit1.SelectCommand.CommandText = adtEdit1.SelectCommand.CommandText.Replace("@DepNo", pubDepNo)
            adtEdit1.SelectCommand.CommandText = adtEdit1.SelectCommand.CommandText.Replace("@DepNam", pubDepNam)
            adtEdit1.Fill(edtForm.Mainds, "D1")
        End If
        If Not grdEdit2 Is Nothing And myhashTab("TAB2_ACT").ToString.Trim.IndexOf("sel") >= 0 Then
            edtForm.Mainds.Tables("D2").Clear()
            adtEdit2.SelectCommand.CommandText = "select " & selZD2 & " from " & myhashTab("DETTAB2") & " where " & IIf(myhashTab("DETKEY2").ToString = "", "BH", myhashTab("DETKEY2").ToString) & "=" & lbSysbh.Text.Trim & returnStr(myhashTab("SHOWDETWHE2").trim = "", "", " and " & myhashTab("SHOWDETWHE2").trim)
            adtEdit2.SelectCommand.CommandText = adtEdit2.SelectCommand.CommandText.Replace("@EmpNo", pubEmpNo)
            adtEdit2.SelectCommand.CommandText = adtEdit2.SelectCommand.CommandText.Replace("@EmpNO", pubEmpNo)
            adtEdit2.SelectCommand.CommandText = adtEdit2.SelectCommand.CommandText.Replace("@EmpNam", pubEmpNam)
            adtEdit2.SelectCommand.CommandText = adtEdit2.SelectCommand.CommandText.Replace("@DepNo", pubDepNo)
            adtEdit2.SelectCommand.CommandText = adtEdit2.SelectCommand.CommandText.Replace("@DepNam", pubDepNam)
            adtEdit2.Fill(edtForm.Mainds, "D2")
        End If
        If Not grdEdit3 Is Nothing And myhashTab("TAB3_ACT").ToString.Trim.IndexOf("sel") >= 0 Then
            edtForm.Mainds.Tables("D3").Clear()
            adtEdit3.SelectCommand.CommandText = "select " & selZD3 & " from " & myhashTab("DETTAB3") & " where " & IIf(myhashTab("DETKEY3").ToString = "", "BH", myhashTab("DETKEY3").ToString) & "=" & lbSysbh.Text.Trim & returnStr(myhashTab("SHOWDETWHE3").trim = "", "", " and " & myhashTab("SHOWDETWHE3").trim)
            adtEdit3.SelectCommand.CommandText = adtEdit3.SelectCommand.CommandText.Replace("@EmpNo", pubEmpNo)
            adtEdit3.SelectCommand.CommandText = adtEdit3.SelectCommand.CommandText.Replace("@EmpNam", pubEmpNam)
            adtEdit3.SelectCommand.CommandText = adtEdit3.SelectCommand.CommandText.Replace("@DepNo", pubDepNo)
            adtEdit3.SelectCommand.CommandText = adtEdit3.SelectCommand.CommandText.Replace("@DepNam", pubDepNam)
            adtEdit3.Fill(edtForm.Mainds, "D3")
        End If
        If Not grdEdit4 Is Nothing And myhashTab("TAB4_ACT").ToString.Trim.IndexOf("sel") >= 0 Then
            edtForm.Mainds.Tables("D4").Clear()
            adtEdit4.SelectCommand.CommandText = "select " & selZD4 & " from " & myhashTab("DETTAB4") & " where " & IIf(myhashTab("DETKEY4").ToString = "", "BH", myhashTab("DETKEY4").ToString) & "=" & lbSysbh.Text.Trim & returnStr(myhashTab("SHOWDETWHE4").trim = "", "", " and " & myhashTab("SHOWDETWHE4").trim)
            adtEdit4.SelectCommand.CommandText = adtEdit4.SelectCommand.CommandText.Replace("@EmpNo", pubEmpNo)
            adtEdit4.SelectCommand.CommandText = adtEdit4.SelectCommand.CommandText.Replace("@EmpNam", pubEmpNam)
            adtEdit4.SelectCommand.CommandText = adtEdit4.SelectCommand.CommandText.Replace("@DepNo", pubDepNo)
            adtEdit4.SelectCommand.CommandText = adtEdit4.SelectCommand.CommandText.Replace("@DepNam", pubDepNam)
            adtEdit4.Fill(edtForm.Mainds, "D4")
        End If
        If Not grdEdit5 Is Nothing And myhashTab("TAB5_ACT").ToString.Trim.IndexOf("sel") >= 0 Then
            edtForm.Mainds.Tables("D5").Clear()
            adtEdit5.SelectCommand.CommandText = "select " & selZD5 & " from " & myhashTab("DETTAB5") & " where " & IIf(myhashTab("DETKEY5").ToString = "", "BH", myhashTab("DETKEY5").ToString) & "=" & lbSysbh.Text.Trim & returnStr(myhashTab("SHOWDETWHE5").trim = "", "", " and " & myhashTab("SHOWDETWHE5").trim)
            adtEdit5.SelectCommand.CommandText = adtEdit5.SelectCommand.CommandText.Replace("@EmpNo", pubEmpNo)
            adtEdit5.SelectCommand.CommandText = adtEdit5.SelectCommand.CommandText.Replace("@EmpNam", pubEmpNam)
            adtEdit5.SelectCommand.CommandText = adtEdit5.SelectCommand.CommandText.Replace("@DepNo", pubDepNo)
            adtEdit5.SelectCommand.CommandText = adtEdit5.SelectCommand.CommandText.Replace("@DepNam", pubDepNam)
            adtEdit5.Fill(edtForm.Mainds, "D5")

        End If
    End Sub
    ''' <summary>
    ''' Points every command of each assigned adapter at pubConn. It then runs a "where 1=2" query,
    ''' which returns no rows, so Fill creates or keeps the table's columns. Finally it binds the
    ''' grid to that table and clears out any rows loaded for an earlier record. oAddData and the
    ''' Shown handler rely on this to leave every detail table empty but bound.
    ''' </summary>
    Private Sub resetDetdata()
        '初始化各个表格的选择语句，可能存在组装的问题
        If Not adtEdit1 Is Nothing Then
            adtEdit1.SelectCommand.Connection = pubConn
            adtEdit1.UpdateCommand.Connection = pubConn
            adtEdit1.DeleteCommand.Connection = pubConn
            adtEdit1.InsertCommand.Connection = pubConn
            adtEdit1.SelectCommand.CommandText = "select " & selZD1 & " from " & myhashTab("DETTAB1") & " where 1=2"
            adtEdit1.Fill(edtForm.Mainds, "D1")
            grdEdit1.DataMember = "D1"
            edtForm.Mainds.Tables("D1").Clear()
        End If
        If Not adtEdit2 Is Nothing Then
            adtEdit2.SelectCommand.Connection = pubConn
            adtEdit2.UpdateCommand.Connection = pubConn
            adtEdit2.DeleteCommand.Connection = pubConn
            adtEdit2.InsertCommand.Connection = pubConn
            adtEdit2.SelectCommand.CommandText = "select " & selZD2 & " from " & myhashTab("DETTAB2") & " where 1=2"
            adtEdit2.Fill(edtForm.Mainds, "D2")
            grdEdit2.DataMember = "D2"
            edtForm.Mainds.Tables("D2").Clear()
        End If
        If Not adtEdit3 Is Nothing Then
            adtEdit3.SelectCommand.Connection = pubConn
            adtEdit3.UpdateCommand.Connection = pubConn
            adtEdit3.DeleteCommand.Connection = pubConn
            adtEdit3.InsertCommand.Connection = pubConn
            adtEdit3.SelectCommand.CommandText = "select " & selZD3 & " from " & myhashTab("DETTAB3") & " where 1=2"
            adtEdit3.Fill(edtForm.Mainds, "D3")
            grdEdit3.DataMember = "D3"
            edtForm.Mainds.Tables("D3").Clear()
        End If
        If Not adtEdit4 Is Nothing Then
            adtEdit4.SelectCommand.Connection = pubConn
            adtEdit4.UpdateCommand.Connection = pubConn
            adtEdit4.DeleteCommand.Connection = pubConn
            adtEdit4.InsertCommand.Connection = pubConn
            adtEdit4.SelectCommand.CommandText = "select " & selZD4 & " from " & myhashTab("DETTAB4") & " where 1=2"
            adtEdit4.Fill(edtForm.Mainds, "D4")
            grdEdit4.DataMember = "D4"
            edtForm.Mainds.Tables("D4").Clear()
        End If
        If Not adtEdit5 Is Nothing Then
            adtEdit5.SelectCommand.Connection = pubConn
            adtEdit5.UpdateCommand.Connection = pubConn
            adtEdit5.DeleteCommand.Connection = pubConn
            adtEdit5.InsertCommand.Connection = pubConn
            adtEdit5.SelectCommand.CommandText = "select " & selZD5 & " from " & myhashTab("DETTAB5") & " where 1=2"
            adtEdit5.Fill(edtForm.Mainds, "D5")
            grdEdit5.DataMember = "D5"
            edtForm.Mainds.Tables("D5").Clear()
        End If
    End Sub
    ''' <summary>
    ''' Reloads the detail rows only when a key is present; a blank key or "0" is ignored.
    ''' </summary>
    Protected Friend Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        If lbSysbh.Text.Trim <> "0" And lbSysbh.Text.Trim <> "" Then
            readDet()
        End If
    End Sub
    Private Sub ufrmMore_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Applies up to three highlight rules, each made of a column name (HJn_INSSTAFIED) and a value
    ''' (HJn_JSZT). The handler runs for every cell and tests the row's value in the configured
    ''' column. A match therefore colours the whole row. For example, with HJ1_INSSTAFIED "ZT" and
    ''' HJ1_JSZT "1", every cell of a row whose ZT is 1 turns khaki.
    ''' </summary>
    Friend Overridable Sub dgvCellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvView.CellFormatting
        If myhashTab("HJ1_INSSTAFIED").ToString <> "" And myhashTab("HJ1_JSZT").ToString <> "" Then
            If Not dgvView.Rows(e.RowIndex).Cells.Item(myhashTab("HJ1_INSSTAFIED").ToString.Trim).Value Is Nothing Then
                If readValue(dgvView.Rows(e.RowIndex).Cells.Item(myhashTab("HJ1_INSSTAFIED").ToString.Trim).Value, "") = myhashTab("HJ1_JSZT").ToString.Trim Then
                    e.CellStyle.BackColor = Color.Khaki
                End If
            End If
        End If

        If myhashTab("HJ2_INSSTAFIED").ToString <> "" And myhashTab("HJ2_JSZT").ToString <> "" Then
            If Not dgvView.Rows(e.RowIndex).Cells.Item(myhashTab("HJ2_INSSTAFIED").ToString.Trim).Value Is Nothing Then
                If readValue(dgvView.Rows(e.RowIndex).Cells.Item(myhashTab("HJ2_INSSTAFIED").ToString.Trim).Value, "") = myhashTab("HJ2_JSZT").ToString.Trim Then
                    e.CellStyle.BackColor = Color.Khaki
                End If
            End If
        End If


        If myhashTab("HJ3_INSSTAFIED").ToString <> "" And myhashTab("HJ3_JSZT").ToString <> "" Then
            If Not dgvView.Rows(e.RowIndex).Cells.Item(myhashTab("HJ3_INSSTAFIED").ToString.Trim).Value Is Nothing Then
                If readValue(dgvView.Rows(e.RowIndex).Cells.Item(myhashTab("HJ3_INSSTAFIED").ToString.Trim).Value, "") = myhashTab("HJ3_JSZT").ToString.Trim Then
                    e.CellStyle.BackColor = Color.Khaki
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Builds the WHERE fragment for the detail search, always starting with "(1=1)". The search
    ''' word is matched with LIKE against each ZDD1 to ZDD5 column that is set, and the parts are
    ''' joined with OR. A date range is added when the date filter is checked and DETDAT is set. For
    ''' example, ZDD1 "A", ZDD3 "C" and a search word give "(1=1) and ( (A like N...) or (C like
    ''' N...))".
    ''' </summary>
    Private Function getDetCondition() As String
        Dim str1 As String = ""
        Dim stResult As String = ""
        stResult = "(1=1)"
        If txtFINDWORD.Text.Trim <> "" Then
            str1 &= returnStr(myhashTab("ZDD1").ToString.Trim <> "", " or (" & myhashTab("ZDD1").ToString.Trim & " like N" & FormatLike(txtFINDWORD.Text.Trim, 3) & ")", "")
            str1 &= returnStr(myhashTab("ZDD2").ToString.Trim <> "", " or (" & myhashTab("ZDD2").ToString.Trim & " like N" & FormatLike(txtFINDWORD.Text.Trim, 3) & ")", "")
            str1 &= returnStr(myhashTab("ZDD3").ToString.Trim <> "", " or (" & myhashTab("ZDD3").ToString.Trim & " like N" & FormatLike(txtFINDWORD.Text.Trim, 3) & ")", "")
            str1 &= returnStr(myhashTab("ZDD4").ToString.Trim <> "", " or (" & myhashTab("ZDD4").ToString.Trim & " like N" & FormatLike(txtFINDWORD.Text.Trim, 3) & ")", "")
            str1 &= returnStr(myhashTab("ZDD5").ToString.Trim <> "", " or (" & myhashTab("ZDD5").ToString.Trim & " like N" & FormatLike(txtFINDWORD.Text.Trim, 3) & ")", "")
            If str1.Trim <> "" Then
                ' Drops the leading " or" (three characters), leaving a single space before the
                ' first condition.
                str1 = str1.Substring(3, str1.Length - 3)
            End If
        End If
        stResult &= (IIf(str1.Trim = "", "", " and (" & str1 & ")"))
        str1 = ""
        If chkDatCX.Checked And myhashTab("DETDAT").ToString <> "" Then
            ' The picker Text is used as the literal. The Shown handler set its format to
            ' yyyy-MM-dd.
            str1 = "(" & myhashTab("DETDAT").ToString.Trim & " between " & AddYh(DatDetCx1.Text, 3) & " and "
            str1 &= AddYh(DatDetCx2.Text, 3) & ")"
        End If
        stResult &= returnStr(str1.Trim = "", "", " and (" & str1 & ")")
        Return stResult
    End Function
    ''' <summary>
    ''' Runs a search on SEARCHTABNAM that combines the master-side conditions with getDetCondition.
    ''' Nothing happens unless oInitData returns True. With ISBILL set to "T", the table is cleared
    ''' but not filled.
    ''' </summary>
    Private Sub btnDetFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetFind.Click
        Dim stwher As String = getDetCondition()
        If oInitData() Then
            ' This first value, built from BuildwheDet and Limitwhe, is used only as the inner
            ' WHERE of the subquery built below.
            pubStrTmp2 = " where " & IIf(edtForm.BuildwheDet = "", "(1=1)", edtForm.BuildwheDet)
            pubStrTmp1 = "select * from " & myhashTab("SEARCHTABNAM")
            pubStrTmp2 &= returnStr(edtForm.Limitwhe = "", "", " and " & edtForm.Limitwhe)
            ' If MASTKEY, MGRDTAB or CODENAM is empty, the earlier master conditions are dropped
            ' and " where (1=1)" is used. Otherwise rows are limited to those whose CODENAM is
            ' among the master keys that pass BuildwheDet and Limitwhe.
            pubStrTmp2 = IIf(myhashTab("MASTKEY").ToString = "" Or myhashTab("MGRDTAB").ToString = "" Or myhashTab("CODENAM").ToString = "", " where (1=1)", " where (" & myhashTab("CODENAM") & " in (select " & myhashTab("MASTKEY").ToString & " from " & myhashTab("MGRDTAB") & pubStrTmp2 & "))")
            ' getDetCondition never returns "", so " and " plus its result is always appended,
            ' followed by ORDERDET.
            edtForm.MainAdpt.SelectCommand.CommandText = pubStrTmp1 + pubStrTmp2 + IIf(stwher = "", "", " and " & stwher) + " " + myhashTab("ORDERDET")
            edtForm.Mainds.Tables.Item(myhashTab("SEARCHTABNAM")).Clear()
            If myhashTab("ISBILL") <> "T" Then
                edtForm.MainAdpt.Fill(edtForm.Mainds, CStr(myhashTab("SEARCHTABNAM")))
            End If
            If chkAutof.Checked Then
                rmvDetail.AutoResizeRows()
                rmvDetail.AutoResizeColumns()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Advanced search: FindData's condition is applied directly to SEARCHTABNAM. The Limitwhe
    ''' subquery is added only when Limitwhe, CODENAM, MASTKEY and MGRDTAB are all non-empty. CInt
    ''' needs lbSysbh to hold integer text. Unlike the other searches, ORDERDET is not appended
    ''' here.
    ''' </summary>
    Private Sub btnDetAdv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetAdv.Click
        pubStrTmp2 = edtForm.FindData(CInt(lbSysbh.Text.Trim), False)
        pubStrTmp1 = "select * from " & myhashTab("SEARCHTABNAM") & " where (1=1) "
        pubStrTmp3 = " where (1=1) "
        pubStrTmp1 &= returnStr(pubStrTmp2 = "", "", " and " & pubStrTmp2)
        pubStrTmp3 &= returnStr(pubStrTmp2 = "", "", " and " & pubStrTmp2)
        pubStrTmp1 &= returnStr(edtForm.Limitwhe = "" Or readValue(myhashTab("CODENAM"), "") = "" Or readValue(myhashTab("MASTKEY"), "") = "" Or readValue(myhashTab("MGRDTAB"), "") = "", "", " and (" & myhashTab("CODENAM") & " in (select " & IIf(myhashTab("MASTKEY").ToString <> "", myhashTab("MASTKEY").ToString.Trim, "SYSBH") & " from " & myhashTab("MGRDTAB") & " where " & edtForm.Limitwhe & "))")
        pubStrTmp3 &= returnStr(edtForm.Limitwhe = "" Or readValue(myhashTab("CODENAM"), "") = "" Or readValue(myhashTab("MASTKEY"), "") = "" Or readValue(myhashTab("MGRDTAB"), "") = "", "", " and (" & myhashTab("CODENAM") & " in (select " & IIf(myhashTab("MASTKEY").ToString <> "", myhashTab("MASTKEY").ToString.Trim, "SYSBH") & " from " & myhashTab("MGRDTAB") & " where " & edtForm.Limitwhe & "))")
        edtForm.MainAdpt.SelectCommand.CommandText = pubStrTmp1
        edtForm.Mainds.Tables.Item(myhashTab("SEARCHTABNAM")).Clear()
        If myhashTab("ISBILL") <> "T" Then
            edtForm.MainAdpt.Fill(edtForm.Mainds, CStr(myhashTab("SEARCHTABNAM")))
        End If
        If chkAutof.Checked Then
            rmvDetail.AutoResizeRows()
            rmvDetail.AutoResizeColumns()
        End If
    End Sub
    ''' <summary>
    ''' Keeps both pickers enabled only while the date filter is checked. Other methods call it
    ''' directly to bring the pickers into line after changing the checkbox in code.
    ''' </summary>
    Private Sub chkDatdet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDatCX.Click
        DatDetCx1.Enabled = chkDatCX.Checked
        DatDetCx2.Enabled = chkDatCX.Checked
    End Sub
    Private Sub chkYue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkYue.Click
        pnlYue.Visible = chkYue.Checked
    End Sub
    ''' <summary>
    ''' Loads one month, or the whole year, of the selected year into the search grid. It exits when
    ''' no month is selected, the date filter is disabled, or DETDAT is empty. The second sub-item
    ''' holds the month number, and "0" means the whole year. For example, year Y with "3" gives
    ''' Y-03-01 to Y-03-31, while "0" gives Y-01-01 to Y-12-31.
    ''' </summary>
    Private Sub lvMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvMonth.Click
        If lvMonth.SelectedItems.Count <= 0 Or chkDatCX.Enabled = False Or myhashTab("DETDAT").ToString = "" Then
            Exit Sub
        End If
        Dim strX As String
        chkDatCX.Checked = True
        chkDatdet_Click(chkDatCX, e)
        strX = lvMonth.SelectedItems.Item(0).SubItems.Item(1).Text.Trim
        ' The raw month is kept in Tag, so the end date can tell the whole-year case apart after
        ' the text has been reformatted.
        DatDetCx1.Tag = strX.Trim
        If strX.Trim = "0" Then
            strX = cmbYear.Text & "-01-01"
        Else
            ' A one-digit month is padded, so "3" becomes "03" and the text parses as yyyy-MM-dd.
            strX = IIf(strX.Length = 1, "0" & strX, strX)
            strX = cmbYear.Text & "-" & strX & "-01"
        End If
        strX = strX.Replace(" ", "")
        DatDetCx1.Text = strX
        ' Adds 12 months for month "0" and 1 month otherwise, then steps back one day to reach the
        ' last day of the period.
        DatDetCx2.Text = Format(DatDetCx1.Value.AddMonths(IIf(readValue(DatDetCx1.Tag, "") = 0, 12, 1)).AddDays(-1), "yyyy-MM-dd")
        strX = " where (" & myhashTab("DETDAT").ToString.Trim & " between " & AddYh(DatDetCx1.Text, 3) & " and "
        strX &= AddYh(DatDetCx2.Text, 3) & ")"
        ' The Limitwhe subquery is added only when MASTKEY, Limitwhe, MGRDTAB and CODENAM are all
        ' non-empty.
        strX &= IIf(myhashTab("MASTKEY").ToString = "" Or edtForm.Limitwhe = "" Or myhashTab("MGRDTAB").ToString = "" Or myhashTab("CODENAM").ToString = "", "", " and (" & myhashTab("CODENAM") & " in (select " & myhashTab("MASTKEY").ToString & " from " & myhashTab("MGRDTAB") & returnStr(edtForm.Limitwhe = "", "", " WHERE " & edtForm.Limitwhe) & "))")
        edtForm.MainAdpt.SelectCommand.CommandText = "select * from " & myhashTab("SEARCHTABNAM") & " " & strX & " " & myhashTab("ORDERDET")
        edtForm.Mainds.Tables.Item(myhashTab("SEARCHTABNAM")).Clear()
        If myhashTab("ISBILL") <> "T" Then
            edtForm.MainAdpt.Fill(edtForm.Mainds, CStr(myhashTab("SEARCHTABNAM")))
        End If
        If chkAutof.Checked Then
            rmvDetail.AutoResizeRows()
            rmvDetail.AutoResizeColumns()
        End If
    End Sub
    ''' <summary>
    ''' Resizes the search grid to its contents as soon as the box is checked. Unchecking it does
    ''' not undo the sizes already applied.
    ''' </summary>
    Private Sub chkAutoF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutof.Click
        If chkAutof.Checked Then
            rmvDetail.AutoResizeRows()
            rmvDetail.AutoResizeColumns()
        End If
    End Sub
End Class
