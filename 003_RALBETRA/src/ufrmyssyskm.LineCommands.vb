Imports JalsaVio
Imports JalsaVio.sysUtils

Partial Public Class ufrmyssyskm
    Inherits ufrmTabOne

    ''' <summary>
    ''' Adds detail rows to the two detail tables of the item form from outside choices, and deletes
    ''' rows from the grids. The btnTwo handler requires a saved item number with no child items,
    ''' runs a first dialog and a picker dialog, and imports each picked department or person into
    ''' DETTAB1. btnGW copies job names into DETTAB2. Data moves to and from the dialogs through
    ''' shared fields: pubStrTmp1 to pubStrTmp3, the dialogs' Tag and pubTempHash2. Every change
    ''' stays in edtForm.Mainds until the save runs its adapters, and the add and copy actions
    ''' reload both tables through SysbhClick.
    ''' </summary>
    Private Sub btnOnetwo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTwo.Click
        Dim strYer As String = readValue(getFieldValue("tbcwparam", "valstr", "where namstr='ysnownian'"), "")
        Dim strYer1 As String = readValue(getFieldValue("tbcwparam", "valstr", "where namstr='ysnowyue'"), "")
        Dim strQthsxm, strBmbh, strEasycode As String
        Dim DwRates, NewDwrate As String
        ' "J" gives the year plus a quarter digit and "Y" gives the year plus the month. With
        ' month 8, "J" gives year & "3" and "Y" gives year & "8". And evaluates Int(strYer1) in
        ' every test, so the month must be numeric.
        If cmbHSWB.Text = "J" And Int(strYer1) <= 3 Then
            NewDwrate = (strYer & "1").Replace(" ", "")
        ElseIf cmbHSWB.Text = "J" And Int(strYer1) <= 6 Then
            NewDwrate = (strYer & "2").Replace(" ", "")
        ElseIf cmbHSWB.Text = "J" And Int(strYer1) <= 9 Then
            NewDwrate = (strYer & "3").Replace(" ", "")
        ElseIf cmbHSWB.Text = "J" And Int(strYer1) <= 12 Then
            NewDwrate = (strYer & "4").Replace(" ", "")
        ElseIf cmbHSWB.Text = "Y" And Int(strYer1) <= 12 Then
            NewDwrate = (strYer & strYer1).Replace(" ", "")
        Else
            NewDwrate = strYer
        End If

        Dim row2 As DataGridViewRow, isExist As Boolean, rws1 As DataRow, strTmp As String
        ' "zzzzz" marks an item not yet stored. Otherwise the query returns a child item's number,
        ' and an empty result means the item is a leaf.
        If lbSysbh.Text = "" Or lbSysbh.Text = "0" Then
            strTmp = "zzzzz"
        Else
            strTmp = readValue(getFieldValue("tbyssyskm", "top 1 sysbh", "where exp3=0" & lbSysbh.Text), "")
        End If
        If strTmp = "zzzzz" Then
            MsgBox(readValue("执行初始化预算以前先点击[存储]按钮保存当前科目!", ShowTyp), , readValue("提醒", ShowTyp))
            Exit Sub
        ElseIf strTmp <> "" Then
            MsgBox(readValue("当前预算科目已经有下级科目,所以不能执行初始化预算对象的操作!", ShowTyp), , readValue("提醒", ShowTyp))
            Exit Sub
        Else
            ' These shared fields go into the dialog and are read back after it returns OK.
            pubStrTmp1 = txtKMMC.Text
            pubStrTmp2 = cmbQTHSXM.Text
        End If
        Dim frm1 As New ufrmYsbybm
        ' "two" is passed in through Tag. On OK, the dialog's Tag holds the chosen code that
        ' filters the picker.
        frm1.Tag = "two"
        If frm1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strBmbh = readValue(frm1.Tag, "")
            DwRates = pubStrTmp1
            strQthsxm = pubStrTmp2
            strEasycode = pubStrTmp3
        Else
            Exit Sub
        End If
        Dim frm As New ufrmShowtip
        frm.thisCheck = True
        frm.thisImport = True
        frm.thisCondition = True
        frm.thisFilter = ""
        ' With a code, only rows whose bmid or empid equals it are listed. The leading 0 keeps the
        ' literal numeric. An empty code lists every row.
        frm.thisSql("empbh 对象编号,empmc 对象名称,xz 对象属性,bmbh 隶属编号,bmmc 隶属名称,bmid 内码,empid SYSBH", _
            IIf(strBmbh = "" OrElse strBmbh = 0, "", " bmid=0" & strBmbh & " or empid=0" & strBmbh), _
            " order by cast(isnull(bmid,0) as int),bmbh,cast(isnull(empid,0) as int),empbh") = "vTbysdeptandemp"
        frm.Tag = Me.Tag
        ' Cleared first, so only rows picked in this dialog are imported.
        pubTempHash2.Clear()
        frm.ShowDialog()

        ' Entries are read under integer keys 1 to Count, and each one is a picker grid row.
        Dim i As Integer = 1
        Do While i <= pubTempHash2.Count
            row2 = pubTempHash2.Item(i)
            isExist = False
            For Each rws1 In edtForm.Mainds.Tables(myhashTab("DETTAB1")).Rows
                If rws1.RowState = DataRowState.Deleted Then Continue For
                ' These are the same four keys the new row gets below, so importing the same pick
                ' again adds nothing.
                If rws1("TYPID") = readValue(row2.Cells("内码").Value, "") And _
                    rws1("KMBH") = readValue(row2.Cells("对象编号").Value, "") And _
                    rws1("DAT07N") = readValue(row2.Cells("SYSBH").Value, "") And _
                    rws1("KMMC") = readValue(row2.Cells("对象名称").Value, "") Then
                    isExist = True
                    Exit For
                End If
            Next
            ' Both statements belong to the If, so i still advances. Without the increment the
            ' same entry would repeat forever.
            If isExist = True Then i = i + 1 : Continue Do

            rws1 = edtForm.Mainds.Tables(myhashTab("DETTAB1").ToString.Trim).NewRow
            rws1("TYPID") = row2.Cells("内码").Value.ToString
            rws1("TYPBH") = row2.Cells("隶属编号").Value.ToString
            rws1("TYPNAM") = row2.Cells("隶属名称").Value.ToString
            rws1("KMBH") = row2.Cells("对象编号").Value.ToString
            rws1("KMMC") = row2.Cells("对象名称").Value.ToString
            rws1("SHJG") = 0
            rws1("SHZT") = readValue("未审核", ShowTyp)
            rws1("SHGH") = ""
            rws1("SHNAM") = ""
            rws1("SHDAT") = ""
            ' True only when the object attribute is "部门预算".
            rws1("ISQMTH") = row2.Cells("对象属性").Value.ToString = "部门预算"
            ' NewDwrate is empty only when the year parameter is empty, and then the current year
            ' is used.
            rws1("DWRATE") = IIf(NewDwrate = "", Year(Today), NewDwrate)
            rws1("QTHSXM") = strQthsxm
            rws1("EASYCODE") = strEasycode
            ' The month is not padded, so year "2024" and month "8" give "20248".
            rws1("YER") = strYer & strYer1
            rws1("DAT01") = IIf(txtDAT01.Text = "", "0", txtDAT01.Text.Trim)
            ' DAT02 takes the shared value read back after the dialog, or 0 when it is empty.
            rws1("DAT02") = IIf(DwRates = "", 0, DwRates)
            rws1("DAT03") = 0
            rws1("DAT04") = 0
            rws1("DAT05") = IIf(txtDAT05.Text = "", "0", txtDAT05.Text.Trim)
            rws1("DAT06") = 0
            rws1("DAT11") = 0
            rws1("DAT12") = 0
            rws1("DAT13") = 0
            rws1("DAT14") = 0
            rws1("DAT15") = 0
            rws1("DAT16") = 0
            rws1("DAT21") = 0
            rws1("DAT22") = 0
            rws1("DAT23") = 0
            rws1("DAT24") = 0
            rws1("DAT25") = 0
            rws1("DAT26") = 0
            rws1("DAT31") = 0
            rws1("DAT32") = 0
            rws1("DAT33") = 0
            rws1("DAT34") = 0
            rws1("DAT35") = 0
            rws1("DAT36") = 0
            rws1("TMP1") = 0
            rws1("TMP2") = 0
            rws1("TMP3") = 0
            rws1("TMP4") = 0
            rws1("TMP5") = 0
            rws1("DAT01N") = 0
            rws1("DAT02N") = 0
            rws1("DAT03N") = 0
            rws1("DAT04N") = 0
            rws1("DAT05N") = 0
            ' DAT06N keeps the object number and DAT07N its SYSBH. DAT07N is one of the
            ' duplicate-check keys.
            rws1("DAT06N") = row2.Cells("对象编号").Value.ToString
            rws1("DAT07N") = row2.Cells("SYSBH").Value.ToString
            rws1("TXT01N") = ""
            rws1("TXT02N") = ""
            rws1("TXT03N") = ""
            rws1("TXT04N") = ""
            rws1("TXT05N") = ""
            rws1("CRTGH") = TextBox38.Text.Trim
            rws1("CRTNAM") = TextBox37.Text.Trim
            rws1("CRTDAT") = TextBox36.Text.Trim
            edtForm.Mainds.Tables(myhashTab("DETTAB1")).Rows.Add(rws1)
            i = i + 1
        Loop

        ' Totalled again so the shown sum includes the imported rows.
        txtDAT02.Text = readValue(edtForm.Mainds.Tables(myhashTab("DETTAB1")).Compute("sum(DAT02)", ""), "")
    End Sub


    Private Sub btnAdd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Both detail tables are cleared and refilled from the database, so unsaved detail edits
        ' are lost.
        SysbhClick(lbSysbh, Nothing)
    End Sub

    Private Sub tsmiCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCopy.Click
        SysbhClick(lbSysbh, Nothing)
    End Sub
    '删除表格行
    Private Sub btnDelrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelrow.Click
        If dgvMain.CurrentRow Is Nothing Then
            MsgBox(readValue("请点击要删除的表格行(删除以后需要[存储]按钮才生效)", ShowTyp)) : Exit Sub
        End If
        ' A loaded row is only marked Deleted. Later loops skip it, and the save sends the delete.
        ' A row added since the last load is removed at once.
        CType(dgvMain.CurrentRow.DataBoundItem, DataRowView).Delete()
    End Sub

    Private Sub btnXsj_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnXsj.Click
        txtEXP1_DoubleClick(txtEXP1, e)
    End Sub

    Private Sub tcDet_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles tcDet.Selected
    End Sub

    Private Sub btnDelrow1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelrow1.Click
        If dgv1.CurrentRow Is Nothing Then
            MsgBox(readValue("请点击要删除的表格行(删除以后需要[存储]按钮才生效)", ShowTyp)) : Exit Sub
        End If
        ' The same rule applies to dgv1: nothing reaches the database until the save runs.
        CType(dgv1.CurrentRow.DataBoundItem, DataRowView).Delete()
    End Sub

    Private Sub btnGW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGW.Click
        Dim rw As DataRow, isExist As Boolean
        If lbSysbh.Text = "" Or lbSysbh.Text = "0" Then
            MsgBox(readValue("执行初始化报销标准以前先点击[存储]按钮保存当前费用科目!", ShowTyp), , readValue("提醒", ShowTyp)) : Exit Sub
        End If
        ' One DETTAB2 row is added for each job name in tbsystyp that is not already listed.
        ExecSQL("select val from tbsystyp where kind=N'工作岗位'", True, pubRead1, True, pubComm1)

        Do While pubRead1.Read
            isExist = False
            For Each rw In edtForm.Mainds.Tables(myhashTab("DETTAB2")).Rows
                If rw.RowState = DataRowState.Deleted Then Continue For
                ' A job counts as present by GWMC alone, so rerunning the action adds only new
                ' names.
                If rw("GWMC") = readValue(pubRead1.GetValue(0), "") Then
                    isExist = True
                    Exit For
                End If
            Next
            If isExist = True Then Continue Do
            rw = edtForm.Mainds.Tables(myhashTab("DETTAB2").ToString.Trim).NewRow
            ' BH starts at 0, and the save sets BH to the item number on every row that is not
            ' deleted.
            rw("BH") = 0
            rw("MEMO") = ""
            rw("JTGJ") = "不确定"
            rw("GWMC") = readValue(pubRead1.GetValue(0), "")
            rw("ZSBZ") = 0
            rw("HSBZ") = 0
            rw("JTBZ") = 0
            rw("TXBZ") = 0
            rw("QTBZ") = 0
            edtForm.Mainds.Tables(myhashTab("DETTAB2")).Rows.Add(rw)
        Loop
    End Sub

    Private Sub btnGWLB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGWLB.Click
        Dim frm1 As New ufrmType
        ' The type dialog is set up for job categories, and nothing is read back after it closes.
        ' Jobs added there reach DETTAB2 only when btnGW runs again.
        frm1.SQLF = readValue("工作岗位", ShowTyp)
        frm1.COL0 = readValue("岗位类别", ShowTyp)
        frm1.COL1 = readValue("备注", ShowTyp)
        frm1.COL2 = ""
        frm1.COL3 = ""
        frm1.Tag = "100100"
        frm1.ShowDialog()
    End Sub

End Class
