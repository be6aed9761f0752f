Imports RALBETRA

' The code tables (ufrmType, module 100100): from the menu over every kind, and as the editor of
' one kind that the customer screen opens for its lists.
Public Class CodeTableTests
    Implements IDisposable

    Public Sub New()
        ' 张三 belongs to group 05, and that group's only grant here is NEW, SAV and SHOW on module
        ' 110100. The last test depends on this setup.
        Db.Load("INSERT INTO employees (SYSBH, 員工編號, 員工姓名, username, 工號, password, 部門, DEPT, zzzt) VALUES (200, 'E200', N'张三', 'E200', 'E200', 'pw', '1', N'管理部', N'在职')",
                "INSERT INTO groups (sysid, 群組編號, 群組名稱, PREID, ISCK, AVAID, TMPHAS) VALUES (5, '05', N'业务', 0, 'F', 'T', 'F')",
                "INSERT INTO tbsysuser (GRPID, YHID, YHGH, YHNAM, ISUSRTRT, ISGRPTRT) VALUES (5, 200, 'E200', N'张三', 0, 1)",
                "INSERT INTO tbsystrant (ISGRP, GRPUSRID, TRTID, MODBH, NEW, SAV, `SHOW`) VALUES (1, 5, 0, 110100, 1, 1, 1)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Program.Stop()
    End Sub

    Private Shared Function Codes(grid As DataGridView) As String()
        ' Skips the grid's new row and reads the first cell, the 编号, of each remaining row.
        Return grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) sysUtils.readValue(r.Cells(0).Value)).ToArray
    End Function

    <Fact>
    Public Sub FromTheMenuEveryKindIsEditedSavedAndDeleted()
        Program.Start("SYS01")
        Dim frm = Program.Open("代码设置")
        Dim grid = Ctl(Of DataGridView)(frm, "dgvData")
        ' Every code in tbsystyp is listed, compared in ordinal order against the table's ORDER BY
        ' BH.
        Assert.Equal(CStr(Db.Scalar("SELECT GROUP_CONCAT(BH ORDER BY BH) FROM tbsystyp")), String.Join(",", Codes(grid).OrderBy(Function(c) c, StringComparer.Ordinal)))
        Assert.Contains("KL003", Codes(grid))
        Assert.True(grid.Columns("colKind").Visible)
        ' The edited value reaches the table only through Button1's save.
        grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = "JS002").Cells("colVAL").Value = "现金"
        Raise(Ctl(Of Button)(frm, "Button1"), "OnClick", EventArgs.Empty)
        Assert.Equal("现金", Db.Scalar("SELECT VAL FROM tbsystyp WHERE BH='JS002'"))
        grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = "KL003").Cells(0)
        ' The Dialogs scope supplies Yes for the confirmation Button2 asks.
        Using d As New Dialogs(Dialogs.Yes)
            Raise(Ctl(Of Button)(frm, "Button2"), "OnClick", EventArgs.Empty)
        End Using
        Assert.Equal(0L, Db.Scalar("SELECT COUNT(*) FROM tbsystyp WHERE BH='KL003'"))
        ' Codes typed into the new row one after the other are saved; one without its 编号 gets
        ' the screen's message and is not saved.
        For Each code In {"ZZ001", "ZZ002"}
            ' After a code is typed into the new row, CurrentRow is that row, so it gets its value
            ' and memo before the save.
            TypeCell(grid, grid.NewRowIndex, 0, code)
            TypeCell(grid, grid.CurrentRow.Index, "colVAL", "值" & code)
            TypeCell(grid, grid.CurrentRow.Index, "MEMODataGridViewTextBoxColumn", "注" & code)
            Raise(Ctl(Of Button)(frm, "Button1"), "OnClick", EventArgs.Empty)
        Next
        ' Down twice from a typed code: the row below is left untyped, then dropped; the code is saved.
        TypeCell(grid, grid.NewRowIndex, 0, "ZZ003")
        ' The first Down moves to a fresh row and the second leaves that row untyped. The save
        ' drops it, so no empty code remains.
        Raise(grid, "OnKeyDown", New KeyEventArgs(Keys.Down))
        Raise(grid, "OnKeyDown", New KeyEventArgs(Keys.Down))
        Raise(Ctl(Of Button)(frm, "Button1"), "OnClick", EventArgs.Empty)
        Assert.DoesNotContain("", Codes(grid))
        ' ZZ003 has no value or memo. CONCAT_WS skips NULLs, so its part is the code alone.
        Assert.Equal("ZZ001|值ZZ001|注ZZ001,ZZ002|值ZZ002|注ZZ002,ZZ003", Db.Scalar("SELECT GROUP_CONCAT(CONCAT_WS('|', BH, VAL, MEMO) ORDER BY BH) FROM tbsystyp WHERE BH LIKE 'ZZ%'"))
        ' Sorted by 编号 from the last, the row under the cursor is still the one deleted.
        grid.Sort(grid.Columns(0), ComponentModel.ListSortDirection.Descending)
        ' After the descending sort ZZ001 is the last row, and the delete must still take the row
        ' under the cursor.
        grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = "ZZ001").Cells(0)
        Using d As New Dialogs(Dialogs.Yes)
            Raise(Ctl(Of Button)(frm, "Button2"), "OnClick", EventArgs.Empty)
        End Using
        Assert.Equal("ZZ002,ZZ003", Db.Scalar("SELECT GROUP_CONCAT(BH ORDER BY BH) FROM tbsystyp WHERE BH LIKE 'ZZ%'"))
        Dim count = Db.Scalar("SELECT COUNT(*) FROM tbsystyp")
        ' The message comes as soon as a value is typed in a row without 编号, and the save that
        ' follows adds nothing.
        Assert.Equal({"错误:第一列[编号]是必填列,不能为空!"}, Run(Sub() TypeCell(grid, grid.NewRowIndex, "colVAL", "无编号")))
        Raise(Ctl(Of Button)(frm, "Button1"), "OnClick", EventArgs.Empty)
        Assert.Equal(count, Db.Scalar("SELECT COUNT(*) FROM tbsystyp"))
    End Sub

    ' Clicks a button of the customer screen that opens the editor, with steps run on the editor
    ' (which is closed after them); returns whether it was shown.
    Private Shared Function Edit(client As Form, button As String, steps As Action(Of Form)) As Boolean
        ' Steps run inside BeginInvoke once the editor is up, and shown records that it opened at
        ' all. Finally closes the editor even when a step fails, and the failure is thrown again
        ' after the Dialogs scope so the test reports it.
        Dim shown As Boolean, failure As Exception = Nothing
        Using d As New Dialogs(Sub(f) f.BeginInvoke(Sub()
                                                        shown = True
                                                        Try
                                                            steps(f)
                                                        Catch ex As Exception
                                                            failure = ex
                                                        Finally
                                                            f.Close()
                                                        End Try
                                                    End Sub))
            Raise(Ctl(Of Button)(client, button), "OnClick", EventArgs.Empty)
            Pump()
        End Using
        If failure IsNot Nothing Then Throw New Exception("In the editor: " & failure.Message, failure)
        Return shown
    End Function

    <Fact>
    Public Sub TheCustomerScreenAddsACodeOfItsListAndOffersIt()
        Program.Start("SYS01")
        Dim client = Program.Open("客户资料")
        Dim kinds As String() = Nothing, title As String = Nothing
        Assert.True(Edit(client, "btnTextbox8", Sub(f)
                                                    Dim grid = Ctl(Of DataGridView)(f, "dgvData")
                                                    kinds = Codes(grid)
                                                    title = f.Text
                                                    TypeCell(grid, grid.NewRowIndex, 0, "LY001")
                                                    TypeCell(grid, grid.CurrentRow.Index, "colVAL", "展会")
                                                    Raise(Ctl(Of Button)(f, "Button1"), "OnClick", EventArgs.Empty)
                                                End Sub))
        ' No code of kind 客户来源 exists before LY001.
        Assert.Empty(kinds)
        Assert.Equal("客户来源", title)
        ' The code is stored under the kind the customer screen asked for.
        Assert.Equal("客户来源|展会", Db.Scalar("SELECT CONCAT_WS('|', KIND, VAL) FROM tbsystyp WHERE BH='LY001'"))
        ' After the editor closes, textbox8 offers the new value.
        Assert.Equal({"展会"}, Ctl(Of ComboBox)(client, "textbox8").Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub AUserWithoutTheCodeTablesCannotKeepTheEditorOpen()
        Program.Start("E200", "pw")
        ' This user's menu has no code tables item.
        Assert.Null(Program.MenuItem("代码设置"))
        Dim client = Program.Open("客户资料")
        ' The steps callback never runs for this user, so Edit returns False.
        Assert.False(Edit(client, "btnTextbox11", Sub(f)
                                                  End Sub))
    End Sub
End Class
