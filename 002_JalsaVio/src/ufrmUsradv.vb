Imports SqlOleDb

' One user's advanced rights (pubStrTmp1 = the user's 工號): the user's own rights rows (isgrp=0)
' of every module in each group the user belongs to. 存储 saves the ticked flags and switches the
' user's own rights on (tbsysuser.isusrtrt) in those groups.
Public Class ufrmUsradv
    ''' <summary>
    ''' The flag columns edited here. The SET list of the update command and the order of its
    ''' Boolean parameters are both built from this one array, so they stay aligned. The same list
    ''' decides at load which grid columns can be ticked.
    ''' </summary>
    Private ReadOnly trantFields() As String = {"NEW", "SAV", "DEL", "PRT", "CHK", "LOOK", "SETUP", "SAVF", "ONEPAGE", "DATA1", "DATA2", _
        "REFRESH", "EXPCEL", "FIND", "FINDADV", "UCHK", "SHOW", "SYSLOG", "SYSLOCK", "PRCLOCK", "ALLEDT", "CELLTRT"}
    Private ReadOnly dtTrant As New DataTable
    Private ReadOnly adpTrant As New OleDbDataAdapter

    Private Sub ufrmUsradv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        showCursor(Me)
        ' The user's rows in each group are added for the modules that lack one.
        Dim dtGrp As New DataTable
        ' Each tbsysuser row for this 工號 is one group membership, giving the group id (grpid) and
        ' the user's id within that group (yhid).
        Dim adpGrp As New OleDbDataAdapter("select grpid,yhid from tbsysuser where yhgh=?", pubConn)
        adpGrp.SelectCommand.Parameters.Add("yhgh", OleDbType.VarWChar).Value = pubStrTmp1.Trim
        adpGrp.Fill(dtGrp)
        For Each MyRow As DataRow In dtGrp.Rows
            ' This must run before the rights query below is filled, so that modules without a row
            ' still appear in the grid.
            getinitTrant(False, readValue(MyRow("yhid"), ""), readValue(MyRow("grpid"), ""), 0)
        Next

        ' The join on tbsysuser keeps only rows whose trtid is one of this user's groups and whose
        ' grpusrid is the user's id in that group. The left join keeps rows whose group has no
        ' entry in groups, with GRPNAM left null.
        adpTrant.SelectCommand = New OleDbCommand("select g.群組名稱 GRPNAM,m.MODNAM MODNAM,t.* from tbsystrant t" & _
            " inner join tbsysuser u on u.grpid=t.trtid and u.yhid=t.grpusrid inner join tbsysmenusub m on m.bh=t.modbh" & _
            " left join groups g on g.sysid=t.trtid where t.isgrp=0 and u.yhgh=? order by t.trtid,t.modbh", pubConn)
        adpTrant.SelectCommand.Parameters.Add("yhgh", OleDbType.VarWChar).Value = pubStrTmp1.Trim
        ' OleDb parameters are matched by position. The 22 flag parameters fill the SET
        ' placeholders in trantFields order, then GRPUSRID, TRTID and MODBH fill the WHERE
        ' placeholders in that order.
        adpTrant.UpdateCommand = New OleDbCommand("update tbsystrant set [" & String.Join("]=?,[", trantFields) & "]=?" & _
            " where isgrp=0 and grpusrid=? and trtid=? and modbh=?", pubConn)
        For Each strField As String In trantFields
            ' Each parameter takes its value from the row column of the same name.
            adpTrant.UpdateCommand.Parameters.Add(New OleDbParameter(strField, OleDbType.Boolean, 1, strField))
        Next
        For Each strField As String In New String() {"GRPUSRID", "TRTID", "MODBH"}
            adpTrant.UpdateCommand.Parameters.Add(New OleDbParameter(strField, OleDbType.BigInt, 8, strField))
        Next
        adpTrant.Fill(dtTrant)

        dgvTrant.DataSource = dtTrant
        ' Only the flags can be ticked; the group and module names are shown beside them.
        For Each MyCol As DataGridViewColumn In dgvTrant.Columns
            ' Names are compared in upper case, so a flag column returned by t.* in any case still
            ' matches.
            Dim blFlag As Boolean = Array.IndexOf(trantFields, MyCol.Name.ToUpper) >= 0
            MyCol.ReadOnly = Not blFlag
            MyCol.Visible = blFlag Or MyCol.Name.ToUpper = "GRPNAM" Or MyCol.Name.ToUpper = "MODNAM"
        Next
        dgvTrant.Columns("GRPNAM").HeaderText = readValue("群组", ShowTyp)
        dgvTrant.Columns("MODNAM").HeaderText = readValue("模块", ShowTyp)
        AddHandler dgvTrant.RowPostPaint, AddressOf RowPostPaint
        AddHandler dgvTrant.DataError, AddressOf grdDataError
        closeAll(Me)
    End Sub

    Private Sub btnSav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSav.Click
        showCursor(Me)
        ' Both calls commit the cell being edited into its DataRow before Update; without them the
        ' last box ticked would not be saved.
        dgvTrant.EndEdit()
        BindingContext(dtTrant).EndCurrentEdit()
        ' Only an UpdateCommand is set, so only changed existing rows can be written back.
        adpTrant.Update(dtTrant)
        ' The plain command below needs an open connection, unlike the adapter.
        If pubConn.State <> ConnectionState.Open Then pubConn.Open()
        ' This sets isusrtrt on every group row of this user, even in groups where no flag
        ' changed.
        Dim cmd As New OleDbCommand("update tbsysuser set isusrtrt=1 where yhgh=?", pubConn)
        cmd.Parameters.Add("yhgh", OleDbType.VarWChar).Value = pubStrTmp1.Trim
        cmd.ExecuteNonQuery()
        closeAll(Me)
        MsgBox(readValue("分配权限成功！", ShowTyp))
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
