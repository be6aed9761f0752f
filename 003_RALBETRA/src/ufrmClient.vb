' A client maintenance form, built on ufrmTabOne, that hands its editing, printing and query work
' to the shared edtForm object. oInitData connects edtForm to this form's containers, main
' adapter, dataset and the two HJ status control sets, then builds edtForm.Buildwhe from the
' keyword box and an optional date range. oAddData fills a new record's defaults from myhashTab
' settings and the current employee. oDelData removes the CUSTDET1 and CUSTDET2 detail rows before
' it removes the header row. The key in lbSysbh is what each delete and reload works from, and
' SysbhClick reloads the form after a delete or a grid double click.
Imports SqlOleDb
Imports JalsaVio
Imports Microsoft.Reporting.WinForms

Partial Public Class ufrmClient
    Inherits ufrmTabOne

    Friend WithEvents adpDet1 As SqlOleDb.OleDbDataAdapter
    Friend WithEvents OleDbCommand5 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand6 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand7 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand8 As SqlOleDb.OleDbCommand
    Friend WithEvents adpDet2 As SqlOleDb.OleDbDataAdapter
    Friend WithEvents OleDbCommand9 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand10 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand11 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand12 As SqlOleDb.OleDbCommand
    Friend WithEvents btnDelnow As System.Windows.Forms.Button
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents OleDbCommand3 As SqlOleDb.OleDbCommand
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' oInitData hands txtBH to edtForm as StrbhControl, and oAddData fills it through GetNewNO
    ''' when automatic numbering is on.
    ''' </summary>
    Friend WithEvents txtBH As System.Windows.Forms.TextBox
    ''' <summary>
    ''' oInitData registers pnlCheck as the fourth edit container, alongside the three tab pages.
    ''' </summary>
    Friend WithEvents pnlCheck As System.Windows.Forms.Panel
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents txtSHGH As System.Windows.Forms.TextBox
    Friend WithEvents txtXYNAM As System.Windows.Forms.TextBox
    ' The select of a detail grid's table, without its where clause.
    Private strDefsel As String

    ''' <summary>
    ''' Fills the defaults of a new record and returns True on every path.
    ''' </summary>
    Friend Overrides Function oAddData() As Boolean
        ComboBox1.SelectedIndex = 0
        '-----------
        If myhashTab("AUTOBH") = "1" Then
            ' Runs only when the AUTOBH setting is exactly "1"; otherwise txtBH keeps whatever it
            ' held.
            txtBH.Text = edtForm.GetNewNO(4)
        End If
        '-----------
        TextBox3.Text = pubEmpNo : TextBox23.Text = pubEmpNam
        TextBox38.Text = pubEmpNo : TextBox37.Text = pubEmpNam
        ' TextBox15 gets the date alone in yyyy-MM-dd form, while TextBox36 gets that date, a
        ' space, and the long time-of-day string.
        TextBox15.Text = Format(Date.Today, "yyyy-MM-dd") : TextBox36.Text = Format(Date.Today, "yyyy-MM-dd") & " " & TimeOfDay.ToLongTimeString.Trim
        TextBox30.Text = myhashTab("HJ1_KSZT") : TextBox35.Text = myhashTab("HJ2_KSZT")

        TextBox16.Text = "0" : TextBox18.Text = "0" : TextBox19.Text = "0" : TextBox20.Text = "0" : TextBox21.Text = "0"
        ' Picks the first item only when the list has any items; an empty combo keeps its current
        ' index, so no out-of-range index is assigned.
        ComboBox2.SelectedIndex = IIf(ComboBox2.Items.Count > 0, 0, ComboBox2.SelectedIndex)
        ComboBox4.SelectedIndex = IIf(ComboBox4.Items.Count > 0, 0, ComboBox4.SelectedIndex)
        ' Called directly so the category-dependent logic runs even when index 0 was already
        ' selected and no change event fired.
        ComboBox2_SelectedIndexChanged(ComboBox2, Nothing)
        ''分配权限时锁住分类，权限不够不允许操作其他的分类
        If readValue(pubShareHash("upnow"), "") = "1" Then ComboBox2.Enabled = False
        txtBH.Focus()
        Return True
    End Function

    Friend Overrides Function oRefresh() As Boolean
        ' Refresh reruns the whole Load handler with an empty sender and empty arguments.
        ufrmClient_Load(Nothing, Nothing)
        Return True
    End Function

    Friend Overrides Function oInitData() As Boolean
        edtForm.FormKind = 1 '主从表单
        edtForm.MultiChkBox = False '复选框
        edtForm.StrbhControl = txtBH  '仅用于自动编号单头
        '----------
        edtForm.EditContain1 = tabEdit1 : edtForm.EditContain2 = tabEdit2 : edtForm.EditContain3 = tabEdit3
        edtForm.EditContain4 = pnlCheck
        '----------
        edtForm.PrintRepName = "repClient"
        '----------
        edtForm.MainAdpt = adtMain : edtForm.Mainds = DsMain : edtForm.Mainsel = "*"
        edtForm.HJ1_Stat = TextBox30 : edtForm.HJ1_User = TextBox31 : edtForm.HJ1_Date = TextBox32
        edtForm.HJ1_GH = txtSHGH
        edtForm.HJ2_Stat = TextBox35 : edtForm.HJ2_GH = TextBox34 : edtForm.HJ2_Date = TextBox33
        edtForm.HJ2_User = txtXYNAM

        '-------缺省增加的查询条件
        Dim mjmstr As String = ""
        ' Starts with an always-true term so each later filter can be added as " and (...)"
        ' without checking for a first clause.
        edtForm.Buildwhe = "(1=1)"
        '------关键字查询
        If TextBox1.Text.Trim <> "" Then
            ' Each of ZD1 to ZD5 that names a column adds " or (column like N<pattern>)", where
            ' the pattern is the trimmed keyword wrapped in % signs and passed through AddYh;
            ' empty settings add nothing.
            mjmstr = mjmstr & returnStr(myhashTab("ZD1").ToString.Trim <> "", " or (" & myhashTab("ZD1").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            mjmstr = mjmstr & returnStr(myhashTab("ZD2").ToString.Trim <> "", " or (" & myhashTab("ZD2").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            mjmstr = mjmstr & returnStr(myhashTab("ZD3").ToString.Trim <> "", " or (" & myhashTab("ZD3").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            mjmstr = mjmstr & returnStr(myhashTab("ZD4").ToString.Trim <> "", " or (" & myhashTab("ZD4").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            mjmstr = mjmstr & returnStr(myhashTab("ZD5").ToString.Trim <> "", " or (" & myhashTab("ZD5").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            If mjmstr.Trim <> "" Then
                ' Drops the leading " or". For example, with only ZD1 = NAME, the text becomes "
                ' (NAME like N...)" and Buildwhe becomes "(1=1) and ( (NAME like N...))".
                mjmstr = mjmstr.Substring(3, mjmstr.Length - 3)
            End If
        End If
        edtForm.Buildwhe = edtForm.Buildwhe & returnStr(mjmstr.Trim = "", "", " and (" & mjmstr & ")")
        '------日期区间查询
        mjmstr = ""
        ' The range filter applies only when the box is ticked and MASTDAT is set; both ends come
        ' from the text of dat1 and dat2, and between includes both ends.
        If chkDat.Checked = True And myhashTab("MASTDAT").ToString <> "" Then
            mjmstr = "(" & myhashTab("MASTDAT").ToString.Trim & " between " & AddYh(dat1.Text, 3) & " and "
            mjmstr = mjmstr & AddYh(dat2.Text, 3) & ")"
        End If
        edtForm.Buildwhe = edtForm.Buildwhe & returnStr(mjmstr.Trim = "", "", " and (" & mjmstr & ")")
        Return True
    End Function

    ''' <summary>
    ''' Deletes the detail rows first and the header second; if either detail statement throws, it
    ''' returns False before the header is touched.
    ''' </summary>
    Friend Overrides Function oDelData() As Boolean
        Try
            '-----删除明细
            ExecSQL("delete from CUSTDET1 where isnull(BH,0)=0" & CLng(Val(lbSysbh.Text)).ToString, _
                    False, Nothing, True, pubComm2)
            ExecSQL("delete from CUSTDET2 where isnull(BH,0)=0" & CLng(Val(lbSysbh.Text)).ToString, _
                    False, Nothing, True, pubComm2)
        Catch W As Exception
            Return False
        End Try
        '-----删去表头
        Dim rx As DataRow
        ' Rows.Find searches by the table's primary key, so the MASTTAB table in Mainds must have
        ' a primary key set.
        rx = edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Rows.Find(lbSysbh.Text.Trim)
        If rx IsNot Nothing Then
            rx.Delete()
            ' Update sends the pending delete through the main adapter, and AcceptChanges then
            ' commits the removal in the dataset.
            edtForm.MainAdpt.Update(edtForm.Mainds, myhashTab("MASTTAB"))
            edtForm.Mainds.Tables(myhashTab("MASTTAB")).AcceptChanges()
            dgvView.Refresh() : dgvView.Update()
            ' Reloads from lbSysbh after the delete; the same reload also runs when no row was
            ' found, and that path returns False.
            SysbhClick(lbSysbh, Nothing)
            Return True
        Else
            SysbhClick(lbSysbh, Nothing)
            Return False
        End If
    End Function

    ''' <summary>
    ''' Reloads through SysbhClick on lbSysbh, the same call oDelData ends with.
    ''' </summary>
    Private Sub grdDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvView.DoubleClick
        SysbhClick(lbSysbh, Nothing)
    End Sub

End Class
