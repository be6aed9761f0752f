' Adds expense lines to a budget reimbursement document and picks the budget object each line
' charges. The picker handler copies the chosen row's object, period, budget, posted and remaining
' amounts into the txt1 fields and puts T or F in txt1KHBH.Tag. The add handler reads those fields
' back, checks them against the remaining budget and the 55% or 10% spending rules, rejects a
' repeated object and subject pair in table D1, then calls insData and recomputes the totals.
Imports JalsaVio

Imports system.text
Imports system.ComponentModel


Partial Public Class ufrmYssyspz
    Inherits ufrmMore

#Region "其他操作"

    Private Sub btnIns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIns.Click
        ' Or does not short-circuit, so every field is tested. An amount of "0" or a subject id of
        ' "0" counts as missing, and the add stops before any lookup.
        If txt1KHMC.Text = "" Or txt1KHID.Text = "" Or txt1KMID.Text = "" Or txt1KMID.Text = "0" Or cmb1ZY.Text.Trim = "" Or txt1DF.Text = "" Or txt1DF.Text.Trim = "0" Or txt1YSQJ.Text = "" Then
            MsgBox(sysUtils.readValue("报销对象、费用科目、摘要用途、报销金额等项目必填！", sysUtils.ShowTyp), , sysUtils.readValue("提示", sysUtils.ShowTyp))
            Exit Sub
        End If
        ' Only when this value is "250021" do the budget checks run. Otherwise the handler goes
        ' straight to the duplicate check.
        If myhashTab.Item("BH") = "250021" Then '判断是否有超预算拒绝
            Dim zzjemHasOth As String
            Dim overBudgetConfirmed As Boolean = False
            ' Sums the unposted amounts (DGZ) already entered for this object and subject. The
            ' isqmth filter follows the department flag in txt1KHBH.Tag: "F" gives 0 and anything
            ' else gives 1.
            zzjemHasOth = sysUtils.getFieldValue("vtbyssysxmye", _
                    "sum(isnull(DGZ,0))", _
                    "where dat07n=" & IIf(txt1KHID.Text = "", "0", Val(txt1KHID.Text)) & " and (isnull(exp3,0)=" & IIf(txt1KMID.Text = "", "0", Val(txt1KMID.Text)) & ") and isqmth=" & IIf(sysUtils.readValue(txt1KHBH.Tag, "") = "F", 0, 1))
            ' Example: remaining 1000, this amount 600, unposted 500 gives 1000 < 1100, so the
            ' budget is exceeded. If txt1JBR holds neither mode text, nothing happens here and the
            ' ratio checks below still run.
            If CDbl(IIf(txt1SYYS.Text = "", "0", txt1SYYS.Text)) < CDbl(IIf(txt1DF.Text = "", "0", txt1DF.Text)) + CDbl(IIf(zzjemHasOth = "", "0", zzjemHasOth)) Then
                If txt1JBR.Text = "超预算提醒" Then
                    If Not (MsgBox(sysUtils.readValue("剩余预算不足，是否继续？剩余预算:" & txt1SYYS.Text & " 未过账报销:" & zzjemHasOth, sysUtils.ShowTyp), vbYesNo, sysUtils.readValue("提醒", sysUtils.ShowTyp)) = MsgBoxResult.Yes) Then
                        Exit Sub
                    End If
                    ' Once the user accepts going over budget, the 55% and 10% prompts are
                    ' skipped, so the user is asked at most once.
                    overBudgetConfirmed = True
                ElseIf txt1JBR.Text = "超预算拒绝" Then
                    MsgBox(sysUtils.readValue("剩余预算不足，操作被拒绝！剩余预算:" & txt1SYYS.Text & " 未过账报销:" & zzjemHasOth, sysUtils.ShowTyp), , sysUtils.readValue("提示", sysUtils.ShowTyp))
                    Exit Sub
                End If
            End If
            If Not overBudgetConfirmed Then
                '***************************添加55%原则与10%原则分别匹配55%或10%的将已过账的费用
                Dim dwjzje As Double = CDbl(IIf(zzjemHasOth = "", "0", zzjemHasOth))
                ' Applies only to an annual period (four characters) when the month in txtYUE is
                ' after June.
                If txt1YSQJ.Text.Length = 4 And CInt(txtYUE.Text) > 6 And sysUtils.readValue(txt1SYYZ.Text.Trim, sysUtils.ShowTyp) = sysUtils.readValue("遵守55%原则", sysUtils.ShowTyp) Then
                    ' An object matches DAT07N, the department's or the person's id, on rows with
                    ' ISQMTH=1 for a department and without it otherwise. Posted rows come from both tables.
                    ' YER is compared as text, for example '202307' to '202312' when the period is
                    ' 2023.
                    If sysUtils.readValue(txt1KHBH.Tag, "") = "T" Then
                        zzjemHasOth = sysUtils.readValue(sysUtils.getFieldValue("(select ISQMTH,TYPID,DAT07N,EXP3,YER,DAT31 from TBYSSYSXMJZ_Y union all select ISQMTH,TYPID,DAT07N,EXP3,YER,DAT31 from TBYSSYSXM) A", _
                            "sum(isnull(DAT31,0))", _
                            "where isnull((case when isnull(ISQMTH,0)=1 then DAT07N else -1 end),0)=0" & Val(txt1KHID.Text.Trim) & " and (isnull(EXP3,0)=0" & Val(txt1KMID.Text.Trim) & ") and YER>='" & (txt1YSQJ.Text & "07").Replace(" ", "").Replace("'", "''") & "' and YER<='" & (txt1YSQJ.Text & "12").Replace(" ", "").Replace("'", "''") & "'"), "")
                    Else
                        zzjemHasOth = sysUtils.readValue(sysUtils.getFieldValue("(select ISQMTH,TYPID,DAT07N,EXP3,YER,DAT31 from TBYSSYSXMJZ_Y union all select ISQMTH,TYPID,DAT07N,EXP3,YER,DAT31 from TBYSSYSXM) A", _
                            "sum(isnull(DAT31,0))", _
                            "where isnull((case when isnull(ISQMTH,0)=1 then -1 else DAT07N end),0)=0" & Val(txt1KHID.Text.Trim) & " and (isnull(EXP3,0)=0" & Val(txt1KMID.Text.Trim) & ") and YER>='" & (txt1YSQJ.Text & "07").Replace(" ", "").Replace("'", "''") & "' and YER<='" & (txt1YSQJ.Text & "12").Replace(" ", "").Replace("'", "''") & "'"), "")
                    End If
                    ' An empty lookup result is treated as zero, so CDbl and the message text both
                    ' see a number.
                    zzjemHasOth = IIf(zzjemHasOth = "", "0", zzjemHasOth)
                    ' Example: budget 10000 gives 5500. With this amount 1000, posted 4000 and
                    ' unposted 600, the total is 5600, so the user is asked whether to continue.
                    If 0.55 * CDbl(IIf(txt1YSJE.Text = "", "0", txt1YSJE.Text)) < CDbl(IIf(txt1DF.Text = "", "0", txt1DF.Text)) + CDbl(IIf(zzjemHasOth = "", "0", zzjemHasOth)) + dwjzje Then
                        If Not (MsgBox(sysUtils.readValue("提醒:本对象本科目下半年的报销超过预算的55%，是否继续？(55%的预算额=" & txt1YSJE.Text & "x55%=" & (Math.Round(0.55 * CDbl(IIf(txt1YSJE.Text = "", "0", txt1YSJE.Text)), 2)).ToString & " 下半年已过账报销:" & zzjemHasOth & " 未过账报销:" & (Math.Round(CDbl(dwjzje), 2)).ToString.Trim & ")", sysUtils.ShowTyp), vbYesNo, sysUtils.readValue("提醒", sysUtils.ShowTyp)) = MsgBoxResult.Yes) Then
                            Exit Sub
                        End If
                    End If
                ElseIf txt1YSQJ.Text.Length = 4 And CInt(txtYUE.Text) > 9 And sysUtils.readValue(txt1SYYZ.Text.Trim, sysUtils.ShowTyp) = sysUtils.readValue("遵守10%原则", sysUtils.ShowTyp) Then
                    If sysUtils.readValue(txt1KHBH.Tag, "") = "T" Then
                        zzjemHasOth = sysUtils.readValue(sysUtils.getFieldValue("(select ISQMTH,TYPID,DAT07N,EXP3,YER,DAT31 from TBYSSYSXMJZ_Y union all select ISQMTH,TYPID,DAT07N,EXP3,YER,DAT31 from TBYSSYSXM) A", _
                            "sum(isnull(DAT31,0))", _
                            "where isnull((case when isnull(ISQMTH,0)=1 then DAT07N else -1 end),0)=0" & Val(txt1KHID.Text.Trim) & " and (isnull(EXP3,0)=0" & Val(txt1KMID.Text.Trim) & ") and YER='" & (txt1YSQJ.Text & txtYUE.Text).Replace(" ", "").Replace("'", "''") & "' "), "")
                    Else
                        zzjemHasOth = sysUtils.readValue(sysUtils.getFieldValue("(select ISQMTH,TYPID,DAT07N,EXP3,YER,DAT31 from TBYSSYSXMJZ_Y union all select ISQMTH,TYPID,DAT07N,EXP3,YER,DAT31 from TBYSSYSXM) A", _
                            "sum(isnull(DAT31,0))", _
                            "where isnull((case when isnull(ISQMTH,0)=1 then -1 else DAT07N end),0)=0" & Val(txt1KHID.Text.Trim) & " and (isnull(EXP3,0)=0" & Val(txt1KMID.Text.Trim) & ") and YER='" & (txt1YSQJ.Text & txtYUE.Text).Replace(" ", "").Replace("'", "''") & "' "), "")
                    End If
                    ' As with the 55% branch, an empty sum becomes "0" before the comparison and
                    ' the message.
                    zzjemHasOth = IIf(zzjemHasOth = "", "0", zzjemHasOth)
                    ' Example: budget 10000 gives 1000. With this amount 300, posted 500 and
                    ' unposted 250, the total is 1050, so the prompt appears.
                    If 0.1 * CDbl(IIf(txt1YSJE.Text = "", "0", txt1YSJE.Text)) < CDbl(IIf(txt1DF.Text = "", "0", txt1DF.Text)) + CDbl(IIf(zzjemHasOth = "", "0", zzjemHasOth)) + dwjzje Then
                        If Not (MsgBox(sysUtils.readValue("提醒:本对象本科目本月份的报销超过预算的10%，是否继续？(10%的预算额=" & txt1YSJE.Text & "x10%=" & (Math.Round(0.1 * CDbl(IIf(txt1YSJE.Text = "", "0", txt1YSJE.Text)), 2)).ToString & " 本月份已过账报销:" & zzjemHasOth & " 未过账报销:" & (Math.Round(CDbl(dwjzje), 2)).ToString.Trim & ")", sysUtils.ShowTyp), vbYesNo, sysUtils.readValue("提醒", sysUtils.ShowTyp)) = MsgBoxResult.Yes) Then
                            Exit Sub
                        End If
                    End If
                End If
            End If
        End If
        For Each dgvrecord In edtForm.Mainds.Tables("D1").Rows '判断同预算对象下的部门及科目在同一单内不允许重复
            If Not dgvrecord.RowState = DataRowState.Deleted Then
                ' A row matches only when all three keys agree: subject id, object id, and the
                ' department flag kept in E4. Deleted rows are skipped, so a removed line can be
                ' re-added.
                If dgvrecord("KMID") = sysUtils.readValue(txt1KMID.Text, "") And dgvrecord("KHID") = sysUtils.readValue(txt1KHID.Text, "") And dgvrecord("E4") = sysUtils.readValue(txt1KHBH.Tag, "") Then
                    MsgBox(sysUtils.readValue("同一个预算对象的预算科目在同一张单据中不允许重复！", sysUtils.ShowTyp), , sysUtils.readValue("提示", sysUtils.ShowTyp))

                    Exit Sub
                End If
            End If
        Next
        '***************************
        Try
            ' The totals are recomputed after each successful insert. On failure the message is
            ' shown and the subject code is still cleared and focused for the next entry.
            insData("D1")
            txtXX.Text = sysUtils.readValue(DsMain.Tables("D1").Compute("sum(DFE)", ""), "") '计算借方合计
            txtJFE.Text = sysUtils.readValue(DsMain.Tables("D1").Compute("sum(JFE)", ""), "") '计算贷方合计
            txt1KMBH.Text = ""
            txt1KMBH.Focus()
        Catch ex As Exception
            MsgBox(sysUtils.readValue(ex.Message, sysUtils.ShowTyp))
            txt1KMBH.Text = ""
            txt1KMBH.Focus()
        End Try
    End Sub

    Private Sub txt1KHBH_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt1KHBH.DoubleClick, btnXdx.Click, txt1KHMC.DoubleClick
        ' When this parameter is "1" and pubEmpTrant is not "1", both picker queries are narrowed
        ' to the user's own department name.
        Dim ysbxdgl As String = sysUtils.readValue(sysUtils.getFieldValue("tbcwparam", "valstr", " where namstr='ysbxdgl'"), "").Trim
        Dim trfm As New ufrmShowtip
        trfm.thisCheck = False
        trfm.thisImport = True
        trfm.thisCondition = True
        trfm.thisFilter = ""

        ' With no subject chosen yet, the picker lists people and departments with placeholder
        ' budget columns. It offers only those whose department id, or their own id when they have
        ' no department, appears on an approved (SHJG=1) budget row.
        If txt1KMMC.Text = "" Then
            If Not sysUtils.pubEmpTrant = "1" And ysbxdgl = "1" Then
                ' The three arguments are the select list, the filter and the order. The
                ' department name is quote-doubled before it is embedded in the filter.
                trfm.thisSql("empbh 编号,empmc 预算对象,(case when isnull(xz,'')='部门预算' then 'T' else 'F' end) 部门对象,'' 预算期间,BMMC 所属部门,'' 报销验证,'' 使用原则,0 预算金额,0 已过账金额,0 剩余预算,empid SYSBH ", _
                                 "(BMMC=N'" + Replace(sysUtils.pubDepNam, "'", "''") + "' OR EMPMC='" + Replace(sysUtils.pubDepNam, "'", "''") + "') and ((case when isnull(BMID,0)=0 then EMPID else BMID end) in (select (case when isnull(ISQMTH,0)=1 then isnull(DAT07N,0) else isnull(TYPID,0) end) bmid from tbyssysxm where isnull(SHJG,0)=1 ))", _
                                 " order by bmid,bmbh,empbh") = "vTbysdeptandemp"
            Else
                trfm.thisSql("empbh 编号,empmc 预算对象,(case when isnull(xz,'')='部门预算' then 'T' else 'F' end) 部门对象,'' 预算期间,BMMC 所属部门,'' 报销验证,'' 使用原则,0 预算金额,0 已过账金额,0 剩余预算,empid SYSBH ", _
                   " ((case when isnull(BMID,0)=0 then EMPID else BMID end) in (select (case when isnull(ISQMTH,0)=1 then isnull(DAT07N,0) else isnull(TYPID,0) end) bmid from tbyssysxm where isnull(SHJG,0)=1 ))", _
                   " order by bmid,bmbh,empbh") = "vTbysdeptandemp"
            End If
        Else
            If Not sysUtils.pubEmpTrant = "1" And ysbxdgl = "1" Then '不重排
                ' Lists approved budget rows for the chosen subject. Remaining budget is DAT02
                ' plus DAT11 minus DAT12. When txt1KHMC is empty, the typed text in txt1KHBH
                ' filters KMBH or KMMC by a LIKE match.
                trfm.thisSql("KMBH 编号,KMMC 预算对象,(case when isnull(ISQMTH,0)=1 then 'T' else 'F' end) 部门对象,cast(isnull(dwrate,0) as varchar) 预算期间,TYPNAM 所属部门,EASYCODE 报销验证,QTHSXM 使用原则,cast((isnull(DAT02,0)+isnull(DAT11,0)) as float) 预算金额,cast(isnull(DAT12,0) as float) 已过账金额,cast((isnull(DAT02,0)+isnull(DAT11,0)-isnull(DAT12,0)) as float) 剩余预算,isnull(DAT07N,0) SYSBH", _
                IIf(txt1KHMC.Text = "", "((KMBH like " & sysUtils.FormatLike(txt1KHBH.Text.Trim, 3) & ") or (KMMC like " & sysUtils.FormatLike(txt1KHBH.Text.Trim, 3) & "))", "(1=1)") _
                & " and (SYSBH IN (select isnull(SYSBH,0) from tbyssysxm where isnull(SHJG,0)=1 and (isnull(EXP3,0)=0" & Val(txt1KMID.Text.Trim) & ") )) AND (KMMC=N'" & Replace(sysUtils.pubDepNam, "'", "''") & "' OR TYPNAM=N'" & Replace(sysUtils.pubDepNam, "'", "''") & "')", _
                "order by KMBH") = _
                "tbyssysxm"
            Else '重排
                ' Same query as above, without the department-name restriction.
                trfm.thisSql("KMBH 编号,KMMC 预算对象,(case when isnull(ISQMTH,0)=1 then 'T' else 'F' end) 部门对象,cast(isnull(dwrate,0) as varchar) 预算期间,TYPNAM 所属部门,EASYCODE 报销验证,QTHSXM 使用原则,cast((isnull(DAT02,0)+isnull(DAT11,0)) as float) 预算金额,cast(isnull(DAT12,0) as float) 已过账金额,cast((isnull(DAT02,0)+isnull(DAT11,0)-isnull(DAT12,0)) as float) 剩余预算,isnull(DAT07N,0) SYSBH", _
                IIf(txt1KHMC.Text = "", "((KMBH like " & sysUtils.FormatLike(txt1KHBH.Text.Trim, 3) & ") or (KMMC like " & sysUtils.FormatLike(txt1KHBH.Text.Trim, 3) & "))", "(1=1)") _
                & " and (SYSBH IN (select isnull(SYSBH,0) from tbyssysxm where isnull(SHJG,0)=1 and (isnull(EXP3,0)=0" & Val(txt1KMID.Text.Trim) & ") ))", _
                "order by KMBH") = _
                "tbyssysxm"
            End If
        End If
        trfm.Tag = Me.Tag
        ' The loop below reads every entry in pubTempHash2. If it were not cleared first, rows
        ' left by an earlier picker would be copied into the fields.
        sysUtils.pubTempHash2.Clear() '必须先清除"pubTempHash2"
        trfm.ShowDialog()
        ' The fields are reset first, so closing the picker without a choice leaves no object and
        ' an id of 0. That id then fails the required-field check in btnIns_Click.
        txt1KHBH.Text = ""
        txt1KHMC.Text = ""
        txt1KHID.Text = 0
        ' Entries are read from index 1. Each selected row overwrites the fields, so the last one
        ' wins.
        For i As Integer = 1 To sysUtils.pubTempHash2.Count
            Dim dgvrow As DataGridViewRow = sysUtils.pubTempHash2(i)
            txt1KHBH.Text = dgvrow.Cells("编号").Value.ToString
            ' Holds T for a department object, otherwise F. btnIns_Click uses it to choose the
            ' isqmth filter, the ISQMTH case in its posted-sum queries, and the E4 duplicate key.
            txt1KHBH.Tag = dgvrow.Cells("部门对象").Value.ToString
            txt1KHMC.Text = dgvrow.Cells("预算对象").Value.ToString
            txt1JBR.Text = dgvrow.Cells("报销验证").Value.ToString
            txt1SYYZ.Text = dgvrow.Cells("使用原则").Value.ToString
            txt1YSQJ.Text = dgvrow.Cells("预算期间").Value.ToString
            txt1YSJE.Text = dgvrow.Cells("预算金额").Value.ToString
            txt1YGZE.Text = dgvrow.Cells("已过账金额").Value.ToString
            txt1SYYS.Text = dgvrow.Cells("剩余预算").Value.ToString
            txt1KHID.Text = dgvrow.Cells("SYSBH").Value.ToString
            '显示文字
            If txt1YSQJ.Text.Length = 4 Then
                txt1YSQJ1.Text = txt1YSQJ.Text & sysUtils.readValue("年度预算", sysUtils.ShowTyp)
            ElseIf txt1YSQJ.Text.Length = 5 Then
                ' Example: "20233" shows as 2023 年 3 季度预算.
                txt1YSQJ1.Text = txt1YSQJ.Text.Substring(0, 4) & sysUtils.readValue("年", sysUtils.ShowTyp) & txt1YSQJ.Text.Substring(4, 1) & "季度预算"
            ElseIf txt1YSQJ.Text.Length = 6 Then
                ' Example: "202311" shows as 2023 年 11 月份预算.
                txt1YSQJ1.Text = txt1YSQJ.Text.Substring(0, 4) & sysUtils.readValue("年", sysUtils.ShowTyp) & txt1YSQJ.Text.Substring(4, 2) & "月份预算"
            ElseIf txt1KMMC.Text <> "" Then
                txt1KMBH.Text = ""
                Exit Sub
            End If
        Next
    End Sub
#End Region

End Class
