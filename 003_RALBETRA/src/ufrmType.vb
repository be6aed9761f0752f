' Lets a user view, add, edit and delete rows of the TBSYSTYP table in a grid, with adtMain
' filling and saving DsLibrary1 over the shared connection. The caller must set SQLF, COL0 to COL2
' and LBM before the form is shown, because Shown reads them to filter rows, rename or hide
' columns and start automatic codes. Load fills myhashTab with the module name and permission
' flags, which Shown uses to enable buttons or close the form. When LBM is set, Shown, CellEndEdit
' and, once the default has been used, CellValidated recompute the next code from the largest BH
' and store it as the first column's default.
Imports JalsaVio
Imports JalsaVio.sysUtils
Imports SqlOleDb
Imports Microsoft.Reporting.WinForms
Imports System.ComponentModel


Public Class ufrmType
    ''' <summary>
    ''' Filled by ModInit in Load with the module name (MODNAM) and the permission flags T1, T2, T3
    ''' and T17, each compared with "1" in Shown.
    ''' </summary>
    Dim myhashTab As New Hashtable
    ''' <summary>
    ''' When not blank, limits the rows to this KIND value, becomes the KIND default for new rows,
    ''' and is passed to readValue for the window title.
    ''' </summary>
    Protected Friend SQLF As String = ""
    ''' <summary>
    ''' COL0 to COL2 replace the headers of colVAL, MEMODataGridViewTextBoxColumn and SHOW when not
    ''' blank; a blank COL2 hides SHOW.
    ''' </summary>
    Protected Friend COL0 As String = ""
    Protected Friend COL1 As String = ""
    Protected Friend COL2 As String = ""
    Protected Friend COL3 As String = ""
    ''' <summary>
    ''' Prefix for generated codes; when blank, no code default is set.
    ''' </summary>
    Protected Friend LBM As String = ""

    Private Sub ufrmType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        JalsaVio.sysUtils.ModInit(Me.Tag.ToString.Trim, myhashTab) '系统模块初始化
        Me.Text = myhashTab("MODNAM")
    End Sub

    Private Sub ufrmType_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim ApplyWhere As String = ""

        ' All four commands share the one connection, so the later Update in Button1_Click can run
        ' inserts, updates and deletes as well as this fill.
        adtMain.SelectCommand.Connection = JalsaVio.sysUtils.pubConn
        adtMain.UpdateCommand.Connection = JalsaVio.sysUtils.pubConn
        adtMain.DeleteCommand.Connection = JalsaVio.sysUtils.pubConn
        adtMain.InsertCommand.Connection = JalsaVio.sysUtils.pubConn

        DsLibrary1.Tables("TBSYSTYP").Clear()
        If readValue(SQLF) <> "" Then
            ' The KIND filter goes in as a parameter, so its value is not spliced into the SQL
            ' text.
            adtMain.SelectCommand.CommandText += " where KIND=?"
            adtMain.SelectCommand.Parameters.Add("KIND", OleDbType.VarWChar).Value = readValue(SQLF)
            DsLibrary1.Tables("TBSYSTYP").Columns("KIND").DefaultValue = readValue(SQLF)
            DsLibrary1.Tables("TBSYSTYP").Columns("KIND").ReadOnly = True
        Else
            Me.WindowState = FormWindowState.Maximized
        End If
        ' Mono's grid loses the rows added to an empty table while it offers a new row, and keeps its
        ' current cell on a deleted row.
        dgvData.AllowUserToAddRows = False
        adtMain.Fill(DsLibrary1, "TBSYSTYP")
        dgvData.AllowUserToAddRows = True
        typeNewRows(dgvData)
        AddHandler DsLibrary1.Tables("TBSYSTYP").RowDeleting, Sub() dgvData.CurrentCell = Nothing

        Me.Refresh()

        colVAL.HeaderText = IIf(COL0 = "", colVAL.HeaderText, COL0)
        ' The Kind column is shown, and read-only, only when COL0 is blank.
        colKind.Visible = COL0 = ""
        colKind.Width = 200
        colKind.ReadOnly = True
        AddHandler dgvData.RowPostPaint, AddressOf RowPostPaint

        btnAdd.Enabled = pubEmpTrant = "1" Or myhashTab("T1") = "1" '这行 新增按钮 按权限来
        Button1.Enabled = pubEmpTrant = "1" Or myhashTab("T2") = "1" '这行 修改按钮 按权限来
        Button2.Enabled = pubEmpTrant = "1" Or myhashTab("T3") = "1" '这行 删除按钮 按权限来

        MEMODataGridViewTextBoxColumn.HeaderText = IIf(COL1 = "", MEMODataGridViewTextBoxColumn.HeaderText, COL1)
        SHOW.HeaderText = IIf(COL2 = "", SHOW.HeaderText, COL2)
        EXP.HeaderText = EXP.HeaderText
        SHOW.Visible = Not (COL2 = "")
        EXP.Visible = False

        ' Runs after the COL0 to COL2 overrides, so those headers also pass through readValue with
        ' ShowTyp.
        For Each col As DataGridViewColumn In dgvData.Columns
            col.HeaderText = readValue(col.HeaderText, ShowTyp)
        Next
        Dim MaxID As String = ""
        Dim NewID As String = ""
        If LBM <> "" Then
            ' Example: with LBM "AB" and largest BH "AB007", characters three to five give 7, plus
            ' one is 8, "0008" is cut to its last three digits and the default becomes "AB008";
            ' 999 would give "000". A largest code shorter than five characters is reused as is,
            ' and an empty table starts at LBM plus "001".
            MaxID = readValue(DsLibrary1.Tables("TBSYSTYP").Compute("MAX(BH)", ""))
            If MaxID.Length >= 5 Then '设定编号是从00000开始的，防止之前非此格式的旧编号产生
                NewID = Replace("000" & (Convert.ToInt32(MaxID.Substring(2, 3)) + 1).ToString.Trim, " ", "")
                NewID = NewID.Substring(NewID.Length - 3, 3)
                NewID = (LBM & NewID).Replace(" ", "")
            Else
                NewID = MaxID
            End If
            DsLibrary1.Tables("TBSYSTYP").Columns(0).DefaultValue = IIf(MaxID = "", (LBM + "001").Replace(" ", ""), NewID) '输入的最大编号，然后默认递增+1
        End If

        ' Closing here, after the fill, keeps out a user who has neither the T17 flag nor
        ' pubEmpTrant "1".
        If myhashTab("T17") <> "1" And pubEmpTrant <> "1" Then Me.Close() '初始不能操作自动关闭
        ' Replaces the MODNAM title set in Load.
        Me.Text = readValue(SQLF, ShowTyp)
        colKind.Width = 200
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        closeAll(Me)
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Ending the edit first pushes the open cell's value into the DataTable so Update sends
        ' it; Update writes each added, changed and deleted row through the matching command.
        dgvData.EndEdit()
        adtMain.Update(DsLibrary1)
        dgvData.Refresh()
        dgvData.Update()
        dgvData.EndEdit()
        dgvData.CurrentCell = Nothing
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        dgvData.EndEdit()
        ' The placeholder new row has no DataRowView behind it to delete, so it is refused just
        ' like having no selection.
        If dgvData.CurrentRow Is Nothing OrElse dgvData.CurrentRow.IsNewRow Then
            MsgBox(sysUtils.readValue("请在表中点击选择需要删除的行", ShowTyp))
            Exit Sub
        End If
        If MsgBox(readValue("是否確證要刪除光標所在行？", ShowTyp), MsgBoxStyle.YesNo, sysUtils.readValue("提醒", ShowTyp)) = MsgBoxResult.No Then Exit Sub
        ' The row bound to the current grid line is deleted, whatever the grid's sort order.
        ' Saving straight after the delete drops the row from Rows.
        CType(dgvData.CurrentRow.DataBoundItem, DataRowView).Row.Delete()
        Button1_Click(Nothing, Nothing)
        dgvData.CurrentCell = Nothing
    End Sub

    Private Sub dgvData_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvData.DataError
        ' Every data error of the grid, whatever its cause, shows this one required-code message.
        MsgBox(readValue("错误:第一列[编号]是必填列,不能为空!", ShowTyp))
    End Sub

    Private Sub dgvData_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvData.CellEndEdit
        Dim NewID As String = ""
        Dim MaxID As String = ""
        '** 以下就是存储时的编号问题
        ' The row of the ended edit is committed before the next number is worked out, as clearing
        ' the current cell did (Mono's grid goes on using the current cell after this event); a
        ' row without its 编号 gets the data-error message and is not kept.
        Dim refused As Exception = commitRow(dgvData)
        ' The refused exception is wrapped in Commit-context event args, so the user sees the same
        ' message as for an error the grid raises itself.
        If refused IsNot Nothing Then dgvData_DataError(dgvData, New DataGridViewDataErrorEventArgs(refused, e.ColumnIndex, e.RowIndex, DataGridViewDataErrorContexts.Commit))

        ' Recomputing after each commit moves the default past a code just saved, e.g. from AB008
        ' to AB009 once AB008 is in the table.
        If LBM <> "" Then
            MaxID = readValue(DsLibrary1.Tables("TBSYSTYP").Compute("MAX(BH)", ""), "")
            If MaxID.Length >= 5 Then '设定编号是从00000开始的，防止之前非此格式的旧编号产生
                NewID = Replace("000" & (Convert.ToInt32(MaxID.Substring(2, 3)) + 1).ToString.Trim, " ", "")
                NewID = NewID.Substring(NewID.Length - 3, 3)
                NewID = (LBM & NewID).Replace(" ", "")
            Else
                NewID = MaxID
            End If
            DsLibrary1.Tables("TBSYSTYP").Columns(0).DefaultValue = IIf(MaxID = "", (LBM + "001").Replace(" ", ""), NewID) '输入的最大编号，然后默认递增+1
        End If
    End Sub


    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        dgvData.EndEdit()
        dgvData.CurrentCell = Nothing
    End Sub

    Private Sub dgvData_EditModeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvData.EditModeChanged

    End Sub

    Private Sub dgvData_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvData.KeyPress
        If e.KeyChar = Chr(13) Then
        Else
        End If
    End Sub

    Private Sub dgvData_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvData.KeyDown
        If e.KeyCode = Keys.Enter Then
        Else
        End If
    End Sub

    Private Sub dgvData_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles dgvData.RowsAdded

    End Sub

    Private Sub dgvData_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvData.CellValidated
        Dim NewID As String = ""
        Dim MaxID As String = ""
        ' This runs only when a row already holds the pending default code. The default then moves
        ' on and is written into the current row's code only when that code is empty.
        If readValue(DsLibrary1.Tables("TBSYSTYP").Columns(0).DefaultValue, "") = readValue(DsLibrary1.Tables("TBSYSTYP").Compute("MAX(BH)", ""), "") Then '小于最大主键，我就不考虑了，NORMAL状况下不存在 除非强制输入，也不作为控制
            If dgvData.CurrentCell Is Nothing = False Then '可以。总之你输入主键点击最后一行，中间用tab的话会自动进行默认操作
                If LBM <> "" Then '如果不输入编码前缀，系统自己判断否则用默认，用户不要输编号会加上之前
                    ' The steps match Shown: with AB008 as both the default and the largest BH,
                    ' the new default is AB009, and an empty code cell in the current row takes
                    ' it.
                    MaxID = readValue(DsLibrary1.Tables("TBSYSTYP").Compute("MAX(BH)", ""), "")
                    If MaxID.Length >= 5 Then '设定编号是从00000开始的，防止之前非此格式的旧编号产生
                        NewID = Replace("000" & (Convert.ToInt32(MaxID.Substring(2, 3)) + 1).ToString.Trim, " ", "")
                        NewID = NewID.Substring(NewID.Length - 3, 3)
                        NewID = (LBM & NewID).Replace(" ", "")
                    Else
                        NewID = MaxID
                    End If
                    DsLibrary1.Tables("TBSYSTYP").Columns(0).DefaultValue = IIf(MaxID = "", (LBM + "001").Replace(" ", ""), NewID) '输入的最大编号，然后默认递增+1
                    If readValue(dgvData.CurrentRow.Cells(0).Value, "") = "" Then
                        dgvData.CurrentRow.Cells(0).Value = DsLibrary1.Tables("TBSYSTYP").Columns(0).DefaultValue
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub ufrmType_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

End Class
