Imports System.Data.SqlClient
Imports JalsaVio.sysUtils
Partial Public Class ufrmyssyskm
    Inherits RALBETRA.ufrmTabOne

    Private Sub btnPerson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPerson.Click
        Dim strNo As String = readValue(getFieldValue("tbcwparam", "valstr", "where namstr='ysnownian'"), "")
        Dim strBUN As String = readValue(getFieldValue("tbcwparam", "valstr", "where namstr='ysnowyue'"), "")
        Dim strTypNo, strTypName, strkmName, strYsbm, strYER, strNewNo As String
        ' Period: with "J", month 1-3 appends 1, 4-6 appends 2, and so on, so month 5 gives year &
        ' "2". With "Y" the month itself is appended. A month above 12 leaves only the year.
        If cmbHSWB.Text = "J" And Int(strBUN) <= 3 Then
            strYER = (strNo & "1").Replace(" ", "")
        ElseIf cmbHSWB.Text = "J" And Int(strBUN) <= 6 Then
            strYER = (strNo & "2").Replace(" ", "")
        ElseIf cmbHSWB.Text = "J" And Int(strBUN) <= 9 Then
            strYER = (strNo & "3").Replace(" ", "")
        ElseIf cmbHSWB.Text = "J" And Int(strBUN) <= 12 Then
            strYER = (strNo & "4").Replace(" ", "")
        ElseIf cmbHSWB.Text = "Y" And Int(strBUN) <= 12 Then
            strYER = (strNo & strBUN).Replace(" ", "")
        Else
            strYER = strNo
        End If
        ' "zzzzz" marks an unsaved subject, kept apart from "", which here means no sub-subject
        ' was found.
        If lbSysbh.Text = "" Or lbSysbh.Text = "0" Then
            strNewNo = "zzzzz"
        Else
            ' A non-empty result means a subject has this subject as its parent (exp3), i.e. it
            ' has sub-subjects.
            strNewNo = readValue(getFieldValue("tbyssyskm", "top 1 sysbh", "where exp3=" & "0" & lbSysbh.Text), "")
        End If
        If strNewNo = "zzzzz" Then
            MsgBox(readValue("执行初始化预算以前先点击[存储]按钮保存当前科目!", ShowTyp), 0 + 0, readValue("提醒", ShowTyp))
            Exit Sub
        End If
        If strNewNo <> "" Then
            MsgBox(readValue("当前预算科目已经有下级科目,所以不能执行初始化预算对象的操作!", ShowTyp), 0 + 0, readValue("提醒", ShowTyp))
            Exit Sub
        End If
        ' The dialog gets and returns its values through these shared fields and Tag, so they are
        ' read only after OK.
        pubStrTmp1 = txtKMMC.Text
        pubStrTmp2 = cmbQTHSXM.Text
        Dim frmSysbmcv As New ufrmYsbybm
        frmSysbmcv.Tag = "emp"
        If frmSysbmcv.ShowDialog() = DialogResult.OK Then
            strYsbm = readValue(frmSysbmcv.Tag, "")
            strTypNo = pubStrTmp1
            strTypName = pubStrTmp2
            strkmName = pubStrTmp3
        Else
            Exit Sub
        End If
        ' Reader columns are 0 EMPID, 1 EMPBH, 2 EMPMC, 3 BMID, 4 BMBH, 5 BMMC. BMID is 0 when the
        ' department is not found.
        ExecSQL("select SYSBH EMPID,員工編號 EMPBH,員工姓名 EMPMC,isnull((select SYSID from departments where 部門編號=employees.部門),0) BMID,部門 BMBH,DEPT BMMC from employees where (sysbh<>102 and sysbh<>103) order by 部門,員工編號", True, pubRead1, True, pubComm1)
        While (pubRead1.Read())
            Dim ISZX As Boolean = False
            For Each rowX As DataRow In edtForm.Mainds.Tables(myhashTab("DETTAB1")).Rows
                ' Reading fields of a deleted row throws, so those rows are passed over.
                If rowX.RowState = DataRowState.Deleted Then Continue For
                ' The duplicate test must match the values written below: TYPID is the department
                ' id, KMBH the employee number, DAT07N the employee id, KMMC the name.
                If rowX("TYPID") = readValue(pubRead1.GetValue(3), "") And rowX("KMBH") = readValue(pubRead1.GetValue(1), "") And rowX("DAT07N") = readValue(pubRead1.GetValue(0), "") And rowX("KMMC") = readValue(pubRead1.GetValue(2), "") Then
                    ISZX = True
                    Exit For
                End If
            Next
            If ISZX = True Then Continue While
            Dim row As DataRow = edtForm.Mainds.Tables(myhashTab("DETTAB1").ToString.Trim).NewRow
            row("TYPID") = readValue(pubRead1.GetValue(3), "")
            row("TYPBH") = readValue(pubRead1.GetValue(4), "")
            row("TYPNAM") = readValue(pubRead1.GetValue(5), "")
            row("KMBH") = readValue(pubRead1.GetValue(1), "")
            row("KMMC") = readValue(pubRead1.GetValue(2), "")
            row("SHJG") = 0
            row("SHZT") = readValue("未审核", ShowTyp)
            row("SHGH") = ""
            row("SHNAM") = ""
            row("SHDAT") = ""
            row("ISQMTH") = False
            ' An empty period falls back to the current year.
            row("DWRATE") = IIf(strYER = "", Year(Today), strYER)
            row("QTHSXM") = strTypName
            row("EASYCODE") = strkmName
            ' Unlike DWRATE, YER stores the raw year and month.
            row("YER") = strNo & strBUN
            row("DAT01") = IIf(txtDAT01.Text = "", "0", txtDAT01.Text.Trim)
            row("DAT02") = IIf(strTypNo = "", 0, strTypNo)
            row("DAT03") = 0
            row("DAT04") = 0
            row("DAT05") = IIf(txtDAT05.Text = "", "0", txtDAT05.Text.Trim)
            row("DAT06") = 0
            row("DAT11") = 0
            row("DAT12") = 0
            row("DAT13") = 0
            row("DAT14") = 0
            row("DAT15") = 0
            row("DAT16") = 0
            row("DAT21") = 0
            row("DAT22") = 0
            row("DAT23") = 0
            row("DAT24") = 0
            row("DAT25") = 0
            row("DAT26") = 0
            row("DAT31") = 0
            row("DAT32") = 0
            row("DAT33") = 0
            row("DAT34") = 0
            row("DAT35") = 0
            row("DAT36") = 0
            row("TMP1") = 0
            row("TMP2") = 0
            row("TMP3") = 0
            row("TMP4") = 0
            row("TMP5") = 0
            row("DAT01N") = 0
            row("DAT02N") = 0
            row("DAT03N") = 0
            row("DAT04N") = 0
            row("DAT05N") = 0
            row("DAT06N") = readValue(pubRead1.GetValue(1), "")
            row("DAT07N") = readValue(pubRead1.GetValue(0), "")
            row("TXT01N") = ""
            row("TXT02N") = ""
            row("TXT03N") = ""
            row("TXT04N") = ""
            row("TXT05N") = ""
            row("CRTGH") = TextBox38.Text.Trim
            row("CRTNAM") = TextBox37.Text.Trim
            row("CRTDAT") = TextBox36.Text.Trim
            edtForm.Mainds.Tables(myhashTab("DETTAB1")).Rows.Add(row)
        End While
        ' The total covers every row in the table, including rows added earlier.
        txtDAT02.Text = readValue(edtForm.Mainds.Tables(myhashTab("DETTAB1")).Compute("sum(DAT02)", ""), "")
    End Sub
End Class
