' Shows a pick list of rows from a source table and lets the user tick rows to hand back to the
' caller. When shown, getColumn reads column definitions from tbsyssource (matched on vSour, vDest
' and the form's Tag), builds the grid columns and the list of searchable columns, then triggers
' btnFind to load data. Import places the ticked rows and the data column names in the shared
' pubTempHash1/pubTempHash2 tables and the radio choice in pubStrTmp3, for the caller to read
' after the form closes. vSour, vDest, colWhe and Tag must be set before the form is shown.
Imports SqlOleDb
Public Class ufrmShowsel
    Inherits JalsaVio.ufrmCommon
    Private strDest, strSour, strWhe As String
    Private blFormat As Boolean = True
    Private vlockInt As Integer = 0
    Public Property vDest() As String
        Get
            Return strDest
        End Get
        Set(ByVal Value As String)
            strDest = Value
        End Set
    End Property
    Public Property vSour() As String
        Get
            Return strSour
        End Get
        Set(ByVal Value As String)
            strSour = Value
        End Set
    End Property
    Public Property colWhe() As String
        Get
            Return strWhe
        End Get
        Set(ByVal Value As String)
            strWhe = Value
        End Set
    End Property
    Public Property CanFormat() As Boolean
        Get
            Return blFormat
        End Get
        Set(ByVal Value As Boolean)
            blFormat = Value
        End Set
    End Property
    Public Property LockIndex() As Integer
        Get
            Return vlockInt
        End Get
        Set(ByVal Value As Integer)
            vlockInt = Value
        End Set
    End Property

    Private Sub ufrmShowsel_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        btnS.Enabled = CanFormat
        btnD.Enabled = CanFormat
        pnlBottom.SendToBack()
        getColumn()
        If CanFormat Then
            dgvMain.AutoResizeRows()
            dgvMain.AutoResizeColumns()
        End If
        ' LockIndex 0 leaves both radio buttons enabled with rb1 checked. LockIndex 1 or 2
        ' disables both and fixes the choice on rb1 or rb2.
        rb1.Enabled = LockIndex = 0
        rb2.Enabled = LockIndex = 0
        rb1.Checked = LockIndex = 1 Or LockIndex = 0
        rb2.Checked = LockIndex = 2
        AddHandler dgvMain.RowPostPaint, AddressOf RowPostPaint
        AddHandler dgvMain.CellFormatting, AddressOf CellFormatting
        AddHandler dgvMain.DataError, AddressOf grdDataError
        dgvMain.AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue
    End Sub
    ''' <summary>
    ''' Select list of "scol dcol" pairs built by getColumn, so each source column comes back under
    ''' its grid column name.
    ''' </summary>
    Private strSelitem As String
    Private Sub getColumn()
        cmbFind.Items.Clear()
        dgvMain.Columns.Clear()
        Dim dgvcolumn As DataGridViewColumn
        ' Fields are read by position below: 0 scol, 1 dcol, 2 shead, 3 kd (width), 4 isshow, 5
        ' isfind.
        Dim strSQL As String = "select scol,dcol,shead,kd,isshow,isfind from tbsyssource where stab=" + AddYh(vSour, 3) + _
                                " and dtab=" + AddYh(vDest, 3) + " and modh=" + AddYh(Me.Tag.ToString.Trim, 3) + " and avaid='T' order by xh"
        ExecSQL(strSQL, True, pubRead1, True, Nothing)
        dgvcolumn = New DataGridViewCheckBoxColumn()
        dgvcolumn.Name = "CheckOk"
        dgvcolumn.HeaderText = "选中"
        dgvcolumn.Width = 40
        dgvcolumn.Visible = True
        ' Bound to the constant 1 that btnFind selects as TmpCheck, so every loaded row starts
        ' ticked.
        dgvcolumn.DataPropertyName = "TmpCheck"
        dgvMain.Columns.Add(dgvcolumn)
        Do While pubRead1.Read
            dgvcolumn = New DataGridViewTextBoxColumn()
            dgvcolumn.Name = readValue(pubRead1.GetValue(1), "")
            dgvcolumn.HeaderText = readValue(pubRead1.GetValue(2), "")
            dgvcolumn.Width = readValue(pubRead1.GetValue(3), "")
            dgvcolumn.Visible = readValue(pubRead1.GetValue(4), "") = "T"
            dgvcolumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ' When dcol is empty, the column binds to scol. For example, scol "cname" with an
            ' empty dcol gives the select item "cname " and a column bound to "cname".
            dgvcolumn.DataPropertyName = IIf(readValue(pubRead1.GetValue(1), "") = "", readValue(pubRead1.GetValue(0), ""), readValue(pubRead1.GetValue(1), ""))
            dgvcolumn.ReadOnly = True
            ' Columns flagged isfind 'T' become the LIKE targets of the keyword search in btnFind.
            If readValue(pubRead1.GetValue(5), "") = "T" Then cmbFind.Items.Add(readValue(pubRead1.GetValue(0), ""))
            dgvMain.Columns.Add(dgvcolumn)
            strSelitem = strSelitem + readValue(pubRead1.GetValue(0), "") + " " + readValue(pubRead1.GetValue(1), "") + ","
        Loop
        If strSelitem <> "" Then
            ' Drops the trailing comma, so "a x,b y," becomes "a x,b y".
            strSelitem = strSelitem.Substring(0, strSelitem.Length - 1)
        End If
        btnFind.PerformClick()
    End Sub
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Dim strget As String = ""
        ' Fill would add to an existing table, so the old rows are cleared first to make each
        ' search replace the list.
        If DsMain.Tables("List") IsNot Nothing Then
            DsMain.Tables("List").Clear()
        End If
        ' With no column definitions nothing is queried, and the grid stays empty.
        If strSelitem = "" Then Exit Sub
        Dim strSQL As String = "select 1 TmpCheck," + strSelitem + " from " + vSour
        strSQL = strSQL + " where " + colWhe
        ' Builds "c1 like ? or c2 like ?" from the search columns. With a key of "ab", the query
        ' becomes "... where colWhe and (c1 like ? or c2 like ?)".
        For i As Integer = 0 To cmbFind.Items.Count - 1
            strget = strget & IIf(strget.Trim = "", "", " or ") & cmbFind.Items(i).ToString.Trim & " like ?"
        Next
        strSQL = strSQL & IIf(strget.Trim = "", "", " and (" + strget + ")")

        Dim daMain As New OleDbDataAdapter(strSQL, pubConn)
        ' OleDb parameters are positional, so one "%key%" value is added for each placeholder, in
        ' the same order.
        For i As Integer = 0 To cmbFind.Items.Count - 1
            daMain.SelectCommand.Parameters.AddWithValue("?", "%" + txtKey.Text.Trim + "%")
        Next
        daMain.Fill(DsMain, "List")
        dgvMain.DataMember = "List"
        closeAll(Me)
    End Sub


    Private Sub btnCanc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCanc.Click
        ' Cancel empties the shared tables so the caller finds no selection.
        pubTempHash1.Clear()
        pubTempHash2.Clear()
        closeAll(Me)
        Me.Close()
    End Sub

    Private Sub btnImp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImp.Click
        Dim row As DataGridViewRow
        Dim col As DataGridViewColumn
        Dim TmpInt As Integer = 0
        ' Ticked rows are keyed 1, 2, 3… in grid order.
        For Each row In dgvMain.Rows
            If readValue(row.Cells("CheckOk").Value, "") <> "" Then
                If CBool(readValue(row.Cells("CheckOk").Value, "")) Then
                    TmpInt = TmpInt + 1
                    pubTempHash1.Add(TmpInt, row)
                End If
            End If
        Next
        TmpInt = 0
        ' Index 0 is the checkbox column and is skipped, so keys 1..n map to the data column
        ' names.
        For Each col In dgvMain.Columns
            If TmpInt > 0 Then
                pubTempHash2.Add(TmpInt, col.Name)
            End If
            TmpInt = TmpInt + 1
        Next
        ' "T" means rb1 was chosen, "F" means rb2.
        pubStrTmp3 = IIf(rb1.Checked, "T", "F")
        closeAll(Me)
        Me.Close()
    End Sub
    ''' <summary>
    ''' vInt 1 ticks every row, 2 unticks every row, and 0 inverts each row's tick.
    ''' </summary>
    Private Sub chkChange(ByVal vInt As Integer)
        Dim row As DataGridViewRow
        For Each row In dgvMain.Rows
            If vInt = 1 Then
                row.Cells("CheckOk").Value = 1
            ElseIf vInt = 2 Then
                row.Cells("CheckOk").Value = 0
            ElseIf vInt = 0 Then
                row.Cells("CheckOk").Value = Not CBool(readValue(row.Cells("CheckOk").Value, ""))
            End If
        Next

    End Sub
    ''' <summary>
    ''' Each radio button's Tag holds the chkChange mode it applies.
    ''' </summary>
    Private Sub rbS1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbS1.Click, rbS2.Click, rbS3.Click
        chkChange(CInt(CType(sender, RadioButton).Tag.ToString.Trim))
    End Sub

    ''' <summary>
    ''' Re-runs the query on every keystroke, so the list follows the search text live.
    ''' </summary>
    Private Sub txtKey_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtKey.TextChanged
        btnFind.PerformClick()
    End Sub
End Class
