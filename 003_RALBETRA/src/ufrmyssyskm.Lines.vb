' Manages the detail grids of a budget-subject form. It loads the lines and notes for the subject
' whose id is in lbSysbh, and generates one budget line per active leaf department. It also stamps
' audit details when a line's audit flag changes, and locks the editing buttons once the selected
' master row reaches a configured state. Double-clicking dgvView calls SysbhClick to reload both
' detail tables and then checks the master row. The DAT02 total in txtDAT02 is recomputed from
' DETTAB1 after loads, generation and cell edits.
Imports JalsaVio.sysUtils
Imports SqlOleDb
Partial Public Class ufrmyssyskm
    Inherits RALBETRA.ufrmTabOne

    ''' <summary>
    ''' Clears DETTAB1 and DETTAB2 before filling them through adpMain and adpMain1, so rows of the
    ''' previous subject never remain; a blank id leaves both empty. The id follows a literal 0, so
    ''' "15" gives "EXP3=015", which compares equal to 15.
    ''' </summary>
    Private Sub SysbhClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not (edtForm.Mainds.Tables.Item(myhashTab("DETTAB1")) Is Nothing) Then edtForm.Mainds.Tables.Item(myhashTab("DETTAB1")).Clear()
        If Not lbSysbh.Text.Trim = "" Then
            adpMain.SelectCommand.CommandText = strDefsel & " where EXP3=0" & lbSysbh.Text.Trim
            adpMain.Fill(edtForm.Mainds, myhashTab("DETTAB1"))
        End If
        ' Summed after the fill, so the total covers only the freshly loaded lines.
        txtDAT02.Text = readValue(edtForm.Mainds.Tables.Item(myhashTab("DETTAB1")).Compute("sum(DAT02)", ""), "")

        If Not (edtForm.Mainds.Tables.Item(myhashTab("DETTAB2")) Is Nothing) Then edtForm.Mainds.Tables.Item(myhashTab("DETTAB2")).Clear()
        If Not lbSysbh.Text.Trim = "" Then
            adpMain1.SelectCommand.CommandText = "select * from TBYSSYSBZ where BH=0" & lbSysbh.Text.Trim
            adpMain1.Fill(edtForm.Mainds, myhashTab("DETTAB2"))
        End If
    End Sub

    Private Sub btnDept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDept.Click
        Dim strYear As String = readValue(getFieldValue("tbcwparam", "valstr", "where namstr='ysnownian'"), "")
        Dim strMonth As String = readValue(getFieldValue("tbcwparam", "valstr", "where namstr='ysnowyue'"), "")
        Dim strHswb As String
        ' Builds the period code from the budget year and month read from tbcwparam. "J" adds the
        ' quarter digit (year "2024", month "5" gives "20242"), "Y" appends the month text, and
        ' anything else keeps just the year; spaces are stripped.
        If cmbHSWB.Text = "J" And Int(strMonth) <= 3 Then
            strHswb = (strYear & "1").Replace(" ", "")
        ElseIf cmbHSWB.Text = "J" And Int(strMonth) <= 6 Then
            strHswb = (strYear & "2").Replace(" ", "")
        ElseIf cmbHSWB.Text = "J" And Int(strMonth) <= 9 Then
            strHswb = (strYear & "3").Replace(" ", "")
        ElseIf cmbHSWB.Text = "J" And Int(strMonth) <= 12 Then
            strHswb = (strYear & "4").Replace(" ", "")
        ElseIf cmbHSWB.Text = "Y" And Int(strMonth) <= 12 Then
            strHswb = (strYear & strMonth).Replace(" ", "")
        Else
            strHswb = strYear
        End If
        ' The shared fields are read back into pstrtmp1 and pstrtmp2 only after the dialog closes,
        ' so whatever they hold then is used.
        pubStrTmp1 = txtKMMC.Text
        pubStrTmp2 = cmbQTHSXM.Text
        Dim strsysbh As String
        ' "zzzzz" marks a subject without an id, meaning it has not been saved. Otherwise the
        ' lookup returns a row whose EXP3 points at this id, i.e. a child subject. An empty result
        ' means a leaf, and only then does generation continue.
        If lbSysbh.Text = "" Or lbSysbh.Text = "0" Then
            strsysbh = "zzzzz"
        Else
            strsysbh = readValue(getFieldValue("tbyssyskm", "top 1 sysbh", "where exp3=0" & lbSysbh.Text), "")
        End If
        If strsysbh = "zzzzz" Then
            MsgBox(readValue("执行初始化预算以前先点击[存储]按钮保存当前科目!", ShowTyp), , readValue("提醒", ShowTyp))
            Exit Sub
        End If
        If Not strsysbh = "" Then
            MsgBox(readValue("当前预算科目已经有下级科目,所以不能执行初始化预算对象的操作!", ShowTyp), , readValue("提醒", ShowTyp))
            Exit Sub
        End If
        Dim dialog As New ufrmYsbybm
        dialog.Tag = "dept"
        ' Any result other than OK returns and leaves DETTAB1 untouched.
        If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
        Else
            Exit Sub
        End If
        Dim strTyp = readValue(dialog.Tag, "")
        Dim pstrtmp1 = pubStrTmp1
        Dim pstrtmp2 = pubStrTmp2
        Dim pstrtmp3 = pubStrTmp3
        ' Selects active departments with SYSID>0 that no department names as PREID, i.e. leaf
        ' departments. Column 0 is the id, 1 the number and 2 the name.
        ExecSQL("select SYSID EMPID,部門編號 EMPBH,部門名稱 EMPMC from departments where (AVAID='T') and SYSID>0 and (isnull(sysid,0) not in (select isnull(preid,0) from departments)) order by isnull(sysid,0)", True, pubRead1, True, pubComm1)
        While pubRead1.Read
            Dim boolIsexists = False
            For Each drow As DataRow In edtForm.Mainds.Tables.Item(myhashTab("DETTAB1")).Rows
                ' Deleted rows are skipped because reading their fields throws.
                If drow.RowState = DataRowState.Deleted Then Continue For
                ' A department already present as a TYPID 0 line with the same number, id and name
                ' is not added again, so repeated clicks add only new departments.
                If drow("TYPID") = 0 And
                    drow("KMBH") = readValue(pubRead1.GetValue(1), "") And
                    drow("DAT07N") = readValue(pubRead1.GetValue(0), "") And
                    drow("KMMC") = readValue(pubRead1.GetValue(2), "") Then
                    boolIsexists = True
                    Exit For
                End If
            Next
            If boolIsexists = True Then
                Continue While
            End If
            Dim mydr As DataRow = edtForm.Mainds.Tables.Item(myhashTab("DETTAB1").ToString.Trim).NewRow()
            mydr("TYPID") = 0
            mydr("TYPBH") = ""
            mydr("TYPNAM") = ""
            mydr("KMBH") = readValue(pubRead1.GetValue(1), "")
            mydr("KMMC") = readValue(pubRead1.GetValue(2), "")
            mydr("SHJG") = 0
            mydr("SHZT") = readValue("未审核", ShowTyp)
            mydr("SHGH") = ""
            mydr("SHNAM") = ""
            mydr("SHDAT") = ""
            mydr("ISQMTH") = True
            ' Falls back to the current year when the period code is empty.
            mydr("DWRATE") = IIf(strHswb = "", Year(Today), strHswb)
            mydr("QTHSXM") = pstrtmp2
            mydr("EASYCODE") = pstrtmp3
            mydr("YER") = strYear & strMonth
            mydr("DAT01") = IIf(txtDAT01.Text = "", "0", txtDAT01.Text.Trim)
            ' Uses pstrtmp1, or 0 when it is empty.
            mydr("DAT02") = IIf(pstrtmp1 = "", 0, pstrtmp1)
            mydr("DAT03") = 0
            mydr("DAT04") = 0
            mydr("DAT05") = IIf(txtDAT05.Text = "", "0", txtDAT05.Text.Trim)
            mydr("DAT06") = 0
            mydr("DAT11") = 0
            mydr("DAT12") = 0
            mydr("DAT13") = 0
            mydr("DAT14") = 0
            mydr("DAT15") = 0
            mydr("DAT16") = 0
            mydr("DAT21") = 0
            mydr("DAT22") = 0
            mydr("DAT23") = 0
            mydr("DAT24") = 0
            mydr("DAT25") = 0
            mydr("DAT26") = 0
            mydr("DAT31") = 0
            mydr("DAT32") = 0
            mydr("DAT33") = 0
            mydr("DAT34") = 0
            mydr("DAT35") = 0
            mydr("DAT36") = 0
            mydr("TMP1") = 0
            mydr("TMP2") = 0
            mydr("TMP3") = 0
            mydr("TMP4") = 0
            mydr("TMP5") = 0
            mydr("DAT01N") = 0
            mydr("DAT02N") = 0
            mydr("DAT03N") = 0
            mydr("DAT04N") = 0
            mydr("DAT05N") = 0
            ' DAT07N holds the department id and is one of the keys the duplicate check above
            ' compares.
            mydr("DAT06N") = readValue(pubRead1.GetValue(1), "")
            mydr("DAT07N") = readValue(pubRead1.GetValue(0), "")
            mydr("TXT01N") = ""
            mydr("TXT02N") = ""
            mydr("TXT03N") = ""
            mydr("TXT04N") = ""
            mydr("TXT05N") = ""
            mydr("CRTGH") = TextBox38.Text.Trim()
            mydr("CRTNAM") = TextBox37.Text.Trim()
            mydr("CRTDAT") = TextBox36.Text.Trim()
            edtForm.Mainds.Tables.Item(myhashTab("DETTAB1")).Rows.Add(mydr)
        End While
        ' Refreshes the total to include the generated lines.
        txtDAT02.Text = readValue(edtForm.Mainds.Tables.Item(myhashTab("DETTAB1")).Compute("sum(DAT02)", ""), "")
    End Sub

    ''' <summary>
    ''' When the SHJG checkbox changes, the status text switches between approved and unapproved.
    ''' The current employee and a "yyyy-MM-dd HH:mm" timestamp are stamped as auditor. Any
    ''' exception cancels the edit.
    ''' </summary>
    Private Sub dgvMain_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMain.CellValueChanged
        Try
            txtDAT02.Text = readValue(edtForm.Mainds.Tables.Item(myhashTab("DETTAB1")).Compute("sum(DAT02)", ""), "")
            If dgvMain.Columns(e.ColumnIndex).Name = "SHJG" Then
                If dgvMain.Rows(e.RowIndex).Cells("SHJG").Value Then
                    dgvMain.Rows(e.RowIndex).Cells("SHZT").Value = readValue("已审核", "")
                Else
                    dgvMain.Rows(e.RowIndex).Cells("SHZT").Value = readValue("未审核", "")
                End If
                dgvMain.Rows(e.RowIndex).Cells("SHGH").Value = pubEmpNo
                dgvMain.Rows(e.RowIndex).Cells("SHNAM").Value = pubEmpNam
                dgvMain.Rows(e.RowIndex).Cells("SHDAT").Value = Format(Today.Date, "yyyy-MM-dd") & " " & Format(TimeOfDay, "HH:mm")
            End If
        Catch err As Exception
            dgvMain.CancelEdit()
        End Try
    End Sub

    Private Sub grdDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvView.DoubleClick
        ' SysbhClick, called next, reloads DETTAB1 and recomputes this total.
        txtDAT02.Text = IIf(dgvMain.RowCount > 0, readValue(edtForm.Mainds.Tables.Item(myhashTab("DETTAB1")).Compute("sum(DAT02)", ""), ""), "0")
        SysbhClick(lbSysbh, Nothing)
        ' A blank id becomes "0" so Rows.Find gets a key; Find needs MASTTAB to have a primary
        ' key.
        lbSysbh.Text = IIf(lbSysbh.Text = "", "0", lbSysbh.Text.Trim)
        Dim drow As DataRow
        drow = edtForm.Mainds.Tables.Item(myhashTab("MASTTAB").ToString.Trim).Rows.Find(lbSysbh.Text.Trim)
        If drow Is Nothing Then Exit Sub
        ' Locking applies only when HJ1_PIC is set and the master table has the column named by
        ' HJ1_INSSTAFIED. The five buttons are disabled when that column equals HJ1_JSZT and
        ' enabled otherwise.
        If Not readValue(myhashTab("HJ1_PIC"), "").Trim = "" Then
            If edtForm.Mainds.Tables.Item(myhashTab("MASTTAB").ToString.Trim).Columns.Contains(readValue(myhashTab("HJ1_INSSTAFIED"), "")) Then
                btnXsj.Enabled = Not readValue(drow(readValue(myhashTab("HJ1_INSSTAFIED"), "")), "") = readValue(myhashTab("HJ1_JSZT"), "")
                btnTwo.Enabled = Not readValue(drow(readValue(myhashTab("HJ1_INSSTAFIED"), "")), "") = readValue(myhashTab("HJ1_JSZT"), "")
                btnDept.Enabled = Not readValue(drow(readValue(myhashTab("HJ1_INSSTAFIED"), "")), "") = readValue(myhashTab("HJ1_JSZT"), "")
                btnPerson.Enabled = Not readValue(drow(readValue(myhashTab("HJ1_INSSTAFIED"), "")), "") = readValue(myhashTab("HJ1_JSZT"), "")
                btnDelrow.Enabled = Not readValue(drow(readValue(myhashTab("HJ1_INSSTAFIED"), "")), "") = readValue(myhashTab("HJ1_JSZT"), "")
            End If
        End If
    End Sub
End Class
