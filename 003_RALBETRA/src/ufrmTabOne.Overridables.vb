' Supplies the button, menu and startup handlers of a grid-and-edit form built on ufrmCommon, and
' the overridable hooks a derived form can replace. The Shown handler does the setup: it builds
' the master SELECT from edtForm settings and myhashTab, fills edtForm.Mainds, binds dgvView, and
' enables each command from the user's permission flags. Later handlers work on that bound grid
' and its dataset, and pass save-format, refresh and un-check work to edtForm. The shared date
' picker dat is hidden by the button handlers and toggled by showDat.
Imports JalsaVio.sysUtils

Partial Public Class ufrmTabOne
    Inherits JalsaVio.ufrmCommon

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim sqlStr As String = ""
        dat.Visible = False
        ' A record must be saved or selected first; an empty or "0" system number means no record
        ' is loaded.
        If lbSysbh.Text = "" Or lbSysbh.Text = "0" Then
            MsgBox(readValue("先点击[存储]按钮或在浏览面板中双击选择要反审核的对象!", ShowTyp))
            Exit Sub
        Else
            If myhashTab("ISFLOW") = "Y" Then
                ' The popup is rebuilt on every click, so entries from an earlier record do not
                ' pile up.
                cmsPop.Items.Clear()
                sqlStr = "SELECT TOP 1 HJFH_F,ITEMID,HJNAM_F FROM TBYSFLOW "
                sqlStr = sqlStr & " WHERE MODH=" & AddYh(myhashTab("BH").ToString, 3)
                ' The number is appended after a literal 0, so "125" becomes SYSH=0125, which SQL
                ' reads as 125.
                sqlStr = sqlStr & " AND SYSH=0" & lbSysbh.Text.Trim
                ' The CASE keeps rows not marked ISHOT and all last steps: ISLASTHJ=1 with ISHOT=1
                ' gives 2 and is kept, while ISLASTHJ=0 with ISHOT=1 gives 1 and is dropped.
                sqlStr = sqlStr & " AND (CASE WHEN ISNULL(ISLASTHJ,0)=1 THEN 2 ELSE ISNULL(ISHOT,0) END)<>1 AND ISNULL(ISFLAG,0)=1 "
                sqlStr = sqlStr & " AND (ISNULL(CHK,0)=0" & pubEmpId & ") AND ISNULL(ISOK,0)=1 "
                ' Descending XH with TOP 1 picks the highest-numbered step that passes the
                ' filters, so at most one menu item is added.
                sqlStr = sqlStr & " ORDER BY XH DESC "
                ExecSQL(sqlStr, True, pubRead1, True, Nothing)
                Do While pubRead1.Read
                    Dim dtmpItem As ToolStripItem = cmsPop.Items.Add(readValue(pubRead1.GetValue(2), ShowTyp))
                    AddHandler CType(dtmpItem, ToolStripMenuItem).Click, AddressOf EHandlerSH4
                    ' The Tag carries the step's ITEMID for EHandlerSH4 to read when the item is
                    ' clicked.
                    dtmpItem.Tag = readValue(pubRead1.GetValue(1), "")
                Loop
            End If
            edtForm.UnChkData(Button6)
        End If
    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        dat.Visible = False
        ' Offsetting by the button's height opens the menu just below the button, aligned to its
        ' left edge.
        Dim ptLocation As New Point(0, Button8.Height)
        cmsMenu.Show(Button8, ptLocation)
    End Sub
    ''' <summary>
    ''' The o-prefixed hooks here do nothing and return True, and a derived form overrides the ones
    ''' it needs.
    ''' </summary>
    Friend Overridable Function oAddData() As Boolean
        Return True
    End Function

    Friend Overridable Function oModData() As Boolean
        Return True
    End Function

    Friend Overridable Function oDelData() As Boolean
        Return True
    End Function

    Friend Overridable Function oSavData() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' intStart defaults to 10 and is not used by this base version.
    ''' </summary>
    Friend Overridable Function oPrtData(Optional ByVal intStart As Integer = 10) As Boolean
        Return True
    End Function
    Friend Overridable Function oChkData(ByVal grdRow As DataGridViewRow, ByVal chkFlag As String, Optional ByVal chkFlagNam As String = "") As Boolean
        Return True
    End Function
    Friend Overridable Function oUnChkData(ByVal chkFlag As String, Optional ByVal chkFlagNam As String = "") As Boolean
        Return True
    End Function

    Friend Overridable Function oRefresh() As Boolean
        Return True
    End Function
    Friend Overridable Function oImpData() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' The four adapter commands may be absent, so each one is checked before use; a CommandTimeout
    ''' of 0 lets it run with no time limit.
    ''' </summary>
    Friend Overridable Function oInitData() As Boolean
        If Not edtForm.MainAdpt Is Nothing Then
            If Not edtForm.MainAdpt.SelectCommand Is Nothing Then edtForm.MainAdpt.SelectCommand.CommandTimeout = 0
            If Not edtForm.MainAdpt.DeleteCommand Is Nothing Then edtForm.MainAdpt.DeleteCommand.CommandTimeout = 0
            If Not edtForm.MainAdpt.UpdateCommand Is Nothing Then edtForm.MainAdpt.UpdateCommand.CommandTimeout = 0
            If Not edtForm.MainAdpt.InsertCommand Is Nothing Then edtForm.MainAdpt.InsertCommand.CommandTimeout = 0
        End If
        Return True
    End Function
    Private Sub tsmSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmSetup.Click
        ' The screen is refreshed only when the setup dialog reports a change by returning True.
        If edtForm.SysSetup Then
            tsmRefresh_Click(sender, e)
        End If
    End Sub
    Private Sub tsmiJust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiJust.Click
        ' The menu's source control is matched by type name, with both sides passed through
        ' readValue; any other source falls back to resizing dgvView.
        If readValue(CType(cmsMenu.SourceControl, System.Windows.Forms.Control).GetType.Name, ShowTyp) = readValue("DataGridView", ShowTyp) _
            Or readValue(CType(cmsMenu.SourceControl, System.Windows.Forms.Control).GetType.Name, ShowTyp) = readValue("RowMergeView", ShowTyp) Then
            CType(cmsMenu.SourceControl, System.Windows.Forms.DataGridView).AutoResizeRows()
            CType(cmsMenu.SourceControl, System.Windows.Forms.DataGridView).AutoResizeColumns()
        Else
            dgvView.AutoResizeRows()
            dgvView.AutoResizeColumns()
        End If
        Try
            ' The sized layout is saved at once, from the control that opened the menu.
            edtForm.SavFormat(False, cmsMenu.SourceControl)
        Finally

        End Try
    End Sub
    Private Sub tsmRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmRefresh.Click
        edtForm.RefreshScreen()
    End Sub
    Private Sub tsmFormat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmFormat.Click
        ' This saves the same format as tsmiJust, but only after the user confirms with Yes.
        If MsgBox(readValue("是否将当前表格样式设置为缺省(默认)显示样式？", ShowTyp), MsgBoxStyle.YesNo, readValue("确认", ShowTyp)) = MsgBoxResult.Yes Then edtForm.SavFormat(False, cmsMenu.SourceControl)
    End Sub
    Friend Sub showDat(ByVal txtRQ As TextBox)
        dat.Visible = Not dat.Visible
        ' txtDat records which text box the picker fills, and it is updated even when this call
        ' hides the picker.
        txtDat = txtRQ
        If dat.Visible Then
            dat.Select()
            dat.Focus()
        End If
    End Sub

    Private Sub ufrmTabOne_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' oInitData runs before the four commands get their connection below, which are set
        ' without null checks and so assume the adapter has all four.
        oInitData()
        getCommFind(tsmFind)
        edtForm.MainAdpt.SelectCommand.Connection = pubConn
        edtForm.MainAdpt.UpdateCommand.Connection = pubConn
        edtForm.MainAdpt.DeleteCommand.Connection = pubConn
        edtForm.MainAdpt.InsertCommand.Connection = pubConn
        ' "(1=1)" lets each optional filter be appended with " and ". For example, an empty
        ' Mainsel, table V1 and Firstwhe "A=1" give "select * from V1 where (1=1)  and A=1",
        ' followed by the order clause.
        pubStrTmp1 = "select " + returnStr(edtForm.Mainsel.Trim = "", "*", edtForm.Mainsel.Trim) & " from " & myhashTab("MGRDTAB") & " where (1=1) "
        pubStrTmp1 = pubStrTmp1 & returnStr(readValue(edtForm.Firstwhe, "").Trim = "", "", " and " & edtForm.Firstwhe.Trim)
        pubStrTmp1 = pubStrTmp1 & returnStr(readValue(edtForm.Limitwhe, "").Trim = "", "", " and " & edtForm.Limitwhe.Trim)
        pubStrTmp1 = pubStrTmp1 & edtForm.Buildord
        pubStrTmp1 = pubStrTmp1.Replace("@EmpNo", pubEmpNo)
        ' Replace is case-sensitive, so both spellings of the employee-number placeholder are
        ' substituted.
        pubStrTmp1 = pubStrTmp1.Replace("@EmpNO", pubEmpNo)
        pubStrTmp1 = pubStrTmp1.Replace("@EmpNam", pubEmpNam)
        pubStrTmp1 = pubStrTmp1.Replace("@DepNo", pubDepNo)
        pubStrTmp1 = pubStrTmp1.Replace("@DepNam", pubDepNam)
        pubStrTmp1 = pubStrTmp1.Replace("@DepId", pubDepId)
        edtForm.MainAdpt.SelectCommand.CommandText = pubStrTmp1
        edtForm.MainAdpt.Fill(edtForm.Mainds, myhashTab("MASTTAB"))
        dgvView.DataSource = edtForm.Mainds
        dgvView.DataMember = myhashTab("MASTTAB")
        ' The grid leaves its current cell before each find clears the table: Mono's grid would keep
        ' it on the rows removed and then not show the rows found.
        AddHandler edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).TableClearing, Sub() dgvView.CurrentCell = Nothing
        ' The key column named by MASTKEY becomes a one-column primary key on the filled table.
        Dim myDtCols(0) As DataColumn
        myDtCols(0) = edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Columns(myhashTab("MASTKEY").ToString.Trim)
        edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).PrimaryKey = myDtCols
        dgvView.Columns.Clear()
        initGridColumns(myhashTab("BH"), myhashTab("MGRDTAB"), dgvView, pubEmpNo, edtForm.MultiChkBox, myhashTab("MGRDTAB"), myhashTab("T19") <> "1", myhashTab("T20") <> "1", True)
        CType(edtForm.StrbhControl, TextBox).ReadOnly = (myhashTab("MODBH") = "0")
        Me.Tag = myhashTab("BH")
        ' Each command is enabled for users with pubEmpTrant "1", or when its T flag is "1".
        ' Printing also needs CANPRT to be something other than "N".
        btnAdd.Enabled = pubEmpTrant = "1" Or myhashTab("T1") = "1"
        Button1.Enabled = pubEmpTrant = "1" Or myhashTab("T2") = "1"
        Button2.Enabled = pubEmpTrant = "1" Or myhashTab("T3") = "1"
        Button4.Enabled = (pubEmpTrant = "1" Or myhashTab("T4") = "1") And myhashTab("CANPRT") <> "N"
        Button5.Enabled = pubEmpTrant = "1" Or myhashTab("T5") = "1"
        Button6.Enabled = pubEmpTrant = "1" Or myhashTab("T6") = "1"
        btnLook.Enabled = pubEmpTrant = "1" Or myhashTab("T7") = "1"
        tsmSetup.Enabled = pubEmpTrant = "1" Or myhashTab("T8") = "1"
        tsmFormat.Enabled = pubEmpTrant = "1" Or myhashTab("T9") = "1"
        tsmDefShow.Enabled = pubEmpTrant = "1" Or myhashTab("T9") = "1"
        tmsFindFirst.Enabled = pubEmpTrant = "1" Or myhashTab("T10") = "1"
        tsmTolCount.Enabled = pubEmpTrant = "1" Or myhashTab("T11") = "1"
        tsmDetCount.Enabled = pubEmpTrant = "1" Or myhashTab("T12") = "1"
        tsmRefresh.Enabled = pubEmpTrant = "1" Or myhashTab("T13") = "1"
        tsmExcel.Enabled = pubEmpTrant = "1" Or myhashTab("T14") = "1"
        tsmFind.Enabled = pubEmpTrant = "1" Or myhashTab("T15") = "1"
        btnFind.Enabled = pubEmpTrant = "1" Or myhashTab("T15") = "1"
        btnAdvance.Enabled = pubEmpTrant = "1" Or myhashTab("T16") = "1"
        tsmiCopy.Enabled = pubEmpTrant = "1" Or myhashTab("T1") = "1"
        tsmiSavlist.Enabled = pubEmpTrant = "1" Or myhashTab("T21") = "1"
        ' The two Baomi flags are set only for users without pubEmpTrant "1" whose T19 or T20 is
        ' not "0".
        blQTBaomi = Not (pubEmpTrant = "1") And myhashTab("T19") <> "0"
        blJGBaomi = Not (pubEmpTrant = "1") And myhashTab("T20") <> "0"
        ' The add handler is called with this event's sender and arguments, after the permissions
        ' above are set.
        btnAdd_Click(sender, e)
        AddHandler dgvView.RowPostPaint, AddressOf Me.RowPostPaint
        AddHandler dgvView.CellFormatting, AddressOf Me.CellFormatting
        AddHandler dgvView.DataError, AddressOf Me.grdDataError
        AddHandler dgvView.MouseUp, AddressOf Me.GridMouseUp
        ' Close does not end this method, so it returns right after closing.
        If Not myhashTab("T17") = "1" And Not (pubEmpTrant = "1") Then
            Me.Close()
            Exit Sub
        End If
        ' A call with no sender stops here, which skips the signature and display setup below.
        If sender Is Nothing Then Exit Sub
        If Not picSign1 Is Nothing Then
            ' Each signature picture is shown from its HJn_QM flag, and PHandler is attached to
            ' the matching HJn_GH box only when that box exists.
            picSign1.Visible = myhashTab("HJ1_QM") = True
            If Not edtForm.HJ1_GH Is Nothing Then AddHandler edtForm.HJ1_GH.TextChanged, AddressOf PHandler
        End If
        If Not picSign2 Is Nothing Then
            picSign2.Visible = myhashTab("HJ2_QM") = True
            If Not edtForm.HJ2_GH Is Nothing Then AddHandler edtForm.HJ2_GH.TextChanged, AddressOf PHandler
        End If
        If Not picSign3 Is Nothing Then
            picSign3.Visible = myhashTab("HJ3_QM") = True
            If Not edtForm.HJ3_GH Is Nothing Then AddHandler edtForm.HJ3_GH.TextChanged, AddressOf PHandler
        End If
        If Not picSign4 Is Nothing Then
            picSign4.Visible = myhashTab("HJ4_QM") = True
            If Not edtForm.HJ4_GH Is Nothing Then AddHandler edtForm.HJ4_GH.TextChanged, AddressOf PHandler
        End If
        If Not picSign5 Is Nothing Then
            picSign5.Visible = myhashTab("HJ5_QM") = True
            If Not edtForm.HJ5_GH Is Nothing Then AddHandler edtForm.HJ5_GH.TextChanged, AddressOf PHandler
        End If
        tsmiEXP1.Visible = False
        tsmiEXP2.Visible = False
        tsmiEXP1.Text = "EXP1"
        tsmiEXP2.Text = "EXP2"
        Dim bltmp As Boolean = False
        ' The two count items are hidden whatever their Enabled state above.
        tsmTolCount.Visible = bltmp
        tsmDetCount.Visible = bltmp
        ' Today minus (day − 1) days gives the first of the month; on the 17th, AddDays(-16) gives
        ' the 1st.
        dat1.Value = Today.AddDays(1 - Today.Day)
        dat2.Value = Today.Date
        Button8.Enabled = False
        dgvView.AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue
        dgvView.EditMode = DataGridViewEditMode.EditOnEnter
        BillState = TBillState.bsBrowse
        chkFormat.BringToFront()
    End Sub

End Class
