Imports System.Data.Sql
Imports System.Data.SqlClient
Imports JalsaVio
Imports JalsaVio.sysUtils
Partial Public Class ufrmTabOne
    Inherits JalsaVio.ufrmCommon

    '---------流程送审反馈(过程状态)-----
    Private Sub EHandlerSH3(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim strTmpHJName As String = ""
        Dim strTmpHJFH As String = ""
        Dim strSQL As String = ""
        Dim strSQL2 As String = ""
        Dim strTmpHJNextName As String = ""
        ' Only flow-enabled modules go through the audit dialog. The sender's Tag is expected to
        ' hold the ITEMID of a TBYSFLOW step row for this module and bill.
        If myhashTab.Item("ISFLOW") = "Y" Then
            ' Cleared before the dialog so that, if the dialog sets no result, it stays empty and
            ' the handler stops right after.
            pubStrTmp1 = ""
            '确认提示
            Dim frm As New ufrmAuditDlg
            frm.ISFCHK = False
            frm.DefaultCheck = True
            frm.MODID = readValue(Me.Tag, "")
            frm.ISFLOW = (myhashTab.Item("ISFLOW") = "Y")
            frm.FLOWID = readValue(CType(sender, ToolStripItem).Tag, "")
            frm.BILLID = IIf(lbSysbh.Text.Trim = "", "0", lbSysbh.Text.Trim)
            frm.CHKTITLE = CType(sender, ToolStripItem).Text
            frm.ShowDialog()
            strTmpHJName = pubStrTmp1
            ' The next-step name is copied out now because pubStrTmp2 is reused below as a WHERE
            ' clause.
            strTmpHJNextName = pubStrTmp2    '下一环节
            If pubStrTmp1 = "" Then Exit Sub
            '----------------相同流程，相同最终环节，最终值大于0的前序为传过来的环节②
            If pubStrTmp1.ToUpper.Trim = "YES" Then
                ' The four statements run as one batch in this order: activate the next step,
                ' close the current one, drop the current step's ISHOT, then log the action. The
                ' ISHOT count test relies on the first update having run.
                strSQL = "UPDATE TBYSFLOW SET ISHOT=1 "
                strSQL += " WHERE ITEMID=ISNULL((SELECT MIN(ITEMID) FROM TBYSFLOW "
                ' The 0 prefix keeps each spliced number numeric even when empty: Tag 15 gives
                ' ITEMID>015, and an empty Tag gives ITEMID>0. When no later open step exists,
                ' ISNULL turns the target into ITEMID=0.
                strSQL += " WHERE ITEMID>0" & readValue(CType(sender, ToolStripItem).Tag, "") _
                       & " AND ISHOT=0 AND ISFLAG=1 AND ISOK=0"
                strSQL &= " AND MODH=0" & readValue(Me.Tag, "") & " AND SYSH=0" & IIf(lbSysbh.Text.Trim = "", "0", lbSysbh.Text.Trim) & "),0) "
                '当前流程置否
                strSQL += ";UPDATE TBYSFLOW SET ISOK=1,CHK=0" & pubEmpId.ToString.Trim _
                       & ",LASTYY=N" & AddYh(strTmpHJNextName.Trim, 3) _
                       & " WHERE ITEMID=0" & readValue(CType(sender, ToolStripItem).Tag, "")
                '送审到该不同的流程该是的当前应送的环节，以进行正常处理
                strSQL += ";UPDATE TBYSFLOW SET ISHOT=0 "
                ' Fires only when exactly two ISHOT=1, ISFLAG=1 rows exist for this bill, such as
                ' the current step plus the one just activated. With only one, the current step
                ' stays hot.
                strSQL &= " WHERE ISNULL((SELECT COUNT(ISHOT) FROM TBYSFLOW WHERE ISHOT=1 AND ISFLAG=1 AND MODH=0" & readValue(Me.Tag, "") & " AND SYSH=0" & IIf(lbSysbh.Text.Trim = "", "0", lbSysbh.Text.Trim) & "),0)=2 "
                strSQL += " AND ITEMID=0" & readValue(CType(sender, ToolStripItem).Tag, "")
                ' The log row stores ISOK=1 and the chosen next-step name as MEMO, dated from
                ' today's date plus the current time of day.
                strSQL += ";INSERT INTO TBYSFLOWDET (MODH,SYSH,FLOWID,EMPID,EMPNO,EMPNAM,DEPID,DEPNO,DEPNAM,DAT,ISOK,MEMO) "
                strSQL &= " VALUES(N" & AddYh(readValue(Me.Tag, ""), 3) & ",0" & IIf(lbSysbh.Text.Trim = "", "0", lbSysbh.Text.Trim)
                strSQL += ",0" & readValue(CType(sender, ToolStripItem).Tag, "") & ",0" & pubEmpId.ToString.Trim
                strSQL += "," & AddYh(pubEmpNo, 3) & ",N" & AddYh(pubEmpNam, 3) & ",0" & pubDepId.ToString.Trim
                strSQL += "," & AddYh(pubDepNo, 3) & ",N" & AddYh(pubDepNam, 3) _
                          & "," & AddYh(Format(Date.Today, "yyyy-MM-dd ") & TimeOfDay.ToLongTimeString.Trim, 3)
                strSQL += ",1,N" & AddYh(strTmpHJNextName.Trim, 3) & ")"
                ExecSQL(strSQL, False, pubRead2, True, pubComm2)
                ' Finds the bill's unclosed last step (ISLASTHJ=1), but only while no row of the
                ' bill has ISLASTOK=1. An empty result becomes "0".
                pubStrTmp2 = " WHERE ISLASTOK=0 AND ISLASTHJ=1" _
                           & " AND (NOT EXISTS(SELECT ITEMID FROM TBYSFLOW WHERE ISLASTOK=1 AND MODH=0" & readValue(Me.Tag, "") & " AND SYSH=0" & IIf(lbSysbh.Text.Trim = "", "0", lbSysbh.Text.Trim) & ")) "
                pubStrTmp2 &= " AND (MODH=0" & readValue(Me.Tag, "") & " AND SYSH=0" & IIf(lbSysbh.Text.Trim = "", "0", lbSysbh.Text.Trim) & ")"
                strSQL = readValue(getFieldValue("TBYSFLOW", " TOP 1 ITEMID", pubStrTmp2), "")
                strSQL = IIf(strSQL.Trim = "", "0", strSQL)
                ' Both sides go through Convert.ToInt64, so the sender's Tag must be numeric text;
                ' an empty Tag throws FormatException here.
                If Convert.ToInt64(strSQL) = Convert.ToInt64(readValue(CType(sender, ToolStripItem).Tag, "")) Then  '符合条件的末环节
                    pubStrTmp2 = " WHERE ITEMID=0" & readValue(CType(sender, ToolStripItem).Tag, "")
                    strSQL = readValue(getFieldValue("TBYSFLOW", "HJFH", pubStrTmp2), "")
                    ' An empty text, which the step handler logs (Mono leaves a new item's text Nothing).
                    Dim tMItem As New System.Windows.Forms.ToolStripMenuItem("")
                    ' The step's HJFH value reaches EHandlerSH1 as the Tag of a throwaway menu
                    ' item, with Nothing for the event args.
                    tMItem.Tag = strSQL
                    EHandlerSH1(tMItem, Nothing)
                    ' Written after EHandlerSH1 returns. Once it is set, the last-step lookup
                    ' finds nothing for this bill, so that call happens once per bill.
                    strSQL = "UPDATE TBYSFLOW SET ISLASTOK=1" _
                             & " WHERE ITEMID=0" & readValue(CType(sender, ToolStripItem).Tag, "")
                    ExecSQL(strSQL, False, pubRead2, True, pubComm2)
                End If
                strTmpHJFH = strTmpHJName
                strSQL2 = strTmpHJNextName
                '------------转审其他流程最终值大的值,相同流程不同关系传过来的退回可用相同处理(YES)
            ElseIf pubStrTmp1.ToUpper.Trim = "YEH" Then
                ' YEH only logs the action; no TBYSFLOW row changes.
                strSQL = "INSERT INTO TBYSFLOWDET (MODH,SYSH,FLOWID,EMPID,EMPNO,EMPNAM,DEPID,DEPNO,DEPNAM,DAT,ISOK,MEMO) "
                strSQL &= " VALUES(N" & AddYh(readValue(Me.Tag, ""), 3) & ",0" & IIf(lbSysbh.Text.Trim = "", "0", lbSysbh.Text.Trim)
                strSQL += ",0" & readValue(CType(sender, ToolStripItem).Tag, "") & ",0" & pubEmpId.ToString.Trim
                strSQL += "," & AddYh(pubEmpNo, 3) & ",N" & AddYh(pubEmpNam, 3) & ",0" & pubDepId.ToString.Trim
                strSQL += "," & AddYh(pubDepNo, 3) & ",N" & AddYh(pubDepNam, 3) _
                          & "," & AddYh(Format(Date.Today, "yyyy-MM-dd ") & TimeOfDay.ToLongTimeString.Trim, 3)
                strSQL += ",1,N" & AddYh(strTmpHJNextName.Trim, 3) & ")"
                ExecSQL(strSQL, False, pubRead2, True, pubComm2)
                strTmpHJFH = strTmpHJName
                strSQL2 = strTmpHJNextName
            ElseIf pubStrTmp1.ToUpper.Trim = "NO" Then
                strSQL = "INSERT INTO TBYSFLOWDET (MODH,SYSH,FLOWID,EMPID,EMPNO,EMPNAM,DEPID,DEPNO,DEPNAM,DAT,ISOK,MEMO) "
                strSQL &= " VALUES(N" & AddYh(readValue(Me.Tag, ""), 3) & ",0" & IIf(lbSysbh.Text.Trim = "", "0", lbSysbh.Text.Trim)
                strSQL += ",0" & readValue(CType(sender, ToolStripItem).Tag, "") & ",0" & pubEmpId.ToString.Trim
                strSQL += "," & AddYh(pubEmpNo, 3) & ",N" & AddYh(pubEmpNam, 3) & ",0" & pubDepId.ToString.Trim
                strSQL += "," & AddYh(pubDepNo, 3) & ",N" & AddYh(pubDepNam, 3) _
                          & "," & AddYh(Format(Date.Today, "yyyy-MM-dd ") & TimeOfDay.ToLongTimeString.Trim, 3)
                strSQL += ",1,N" & AddYh(strTmpHJNextName.Trim, 3) & ")"
                ' Rolls the bill back: every step row is cleared first, then only first-step rows
                ' (ISFIRSTHJ=1) are made hot again, so these two updates must keep this order.
                strSQL &= ";UPDATE TBYSFLOW SET ISHOT=0,ISOK=0 WHERE (MODH=0" & readValue(Me.Tag, "") & " AND SYSH=0" & IIf(lbSysbh.Text.Trim = "", "0", lbSysbh.Text.Trim) & ")"
                strSQL &= ";UPDATE TBYSFLOW SET ISHOT=1 WHERE ISNULL(ISFIRSTHJ,0)=1 AND (MODH=0" & readValue(Me.Tag, "") & " AND SYSH=0" & IIf(lbSysbh.Text.Trim = "", "0", lbSysbh.Text.Trim) & ")"
                ExecSQL(strSQL, False, pubRead2, True, pubComm2)
                strTmpHJFH = strTmpHJName
                strSQL2 = strTmpHJNextName
            End If
        Else
            ' Modules without a flow skip the dialog and report "Yes" with no next step through
            ' the shared pubStrTmp1 and pubStrTmp2.
            pubStrTmp1 = "Yes"
            pubStrTmp2 = ""
            strTmpHJFH = strTmpHJName
            strSQL2 = strTmpHJNextName
        End If
    End Sub

End Class
