Imports System.Data.SqlClient
Imports System.Math
Imports JalsaVio
Imports Microsoft.Reporting.WinForms


Partial Public Class ufrmTabOne
    Inherits JalsaVio.ufrmCommon

#Region " 审核的菜单"
    ''' <summary>
    ''' 审核的菜单
    ''' </summary>
    Private Sub EHandlerSH4(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs)
        Dim strSql As String = ""

        Dim strTableID As String = ""
        Dim strSQLA As String = ""
        Dim strSQLB As String = ""
        Dim strTabXh As String = ""

        strSQLA = ""
        strSQLB = ""
        strTabXh = ""

        ' Only a flow module (ISFLOW "Y") shows the audit dialog. Any other module just sets
        ' pubStrTmp1 to "No" and pubStrTmp2 to empty.
        If myhashTab.Item("ISFLOW") = "Y" Then

            ' Cleared so that a dialog closed without a decision leaves pubStrTmp1 empty and the
            ' handler stops at the check below.
            pubStrTmp1 = ""
            Dim fm As New ufrmAuditDlg
            fm.ISFCHK = True
            fm.DefaultCheck = True
            fm.MODID = sysUtils.readValue(Me.Tag, "")
            fm.ISFLOW = myhashTab.Item("ISFLOW") = "Y"
            ' The clicked item's Tag is the flow step's ITEMID, which every statement below uses.
            fm.FLOWID = sysUtils.readValue(DirectCast(sender, System.Windows.Forms.ToolStripItem).Tag, "")
            ' With no record loaded, lbSysbh is blank and the bill id becomes "0".
            fm.BILLID = IIf(lbSysbh.Text.Trim = "", "0", lbSysbh.Text.Trim)
            fm.CHKTITLE = DirectCast(sender, System.Windows.Forms.ToolStripItem).Text
            fm.ShowDialog()
            ' After the dialog closes, pubStrTmp1 holds the decision and pubStrTmp2 a text that is
            ' later written as the MEMO.
            strSQLA = pubStrTmp1
            strSQLB = pubStrTmp2

            If pubStrTmp1 = "" Then Exit Sub


            ' Decisions are compared trimmed and upper-cased, so " yes" and "Yes" both take this
            ' branch.
            If pubStrTmp1.ToUpper.Trim = "YES" Then

                ' Three statements run as one batch. The step with this ITEMID and ISFLAG=1 gets
                ' ISHOT=1, ISOK=0, CHK=0; every other step of the same module and bill gets
                ' ISHOT=0; then a TBYSFLOWDET row records the decision.
                strSql = "UPDATE TBYSFLOW SET ISHOT=1,ISOK=0,CHK=0 "
                ' Ids are prefixed with "0" so they stay numeric: Tag "57" gives ITEMID=057, that
                ' is 57, and an empty Tag gives ITEMID=0.
                strSql = strSql & " WHERE ISFLAG=1 AND ITEMID=0" & sysUtils.readValue(DirectCast(sender, System.Windows.Forms.ToolStripItem).Tag, "")
                strSql = strSql & ";UPDATE TBYSFLOW SET ISHOT=0 "
                ' MODH and SYSH pick all steps of this module's current bill, and the ITEMID test
                ' leaves out the clicked step.
                strSql = strSql & " WHERE MODH=0" & sysUtils.readValue(Me.Tag, "") & " AND SYSH=0" & IIf(lbSysbh.Text.Trim = "", "0", lbSysbh.Text.Trim)
                strSql = strSql & " AND ITEMID<>0" & sysUtils.readValue(DirectCast(sender, System.Windows.Forms.ToolStripItem).Tag, "")

                strSql = strSql & ";INSERT INTO TBYSFLOWDET (MODH,SYSH,FLOWID,EMPID,EMPNO,EMPNAM,DEPID,DEPNO,DEPNAM,DAT,ISOK,MEMO) "
                ' The detail row stores the module code, bill and step, the current employee and
                ' department, the time and the memo.
                strSql = strSql & " VALUES(N" & sysUtils.AddYh(sysUtils.readValue(Me.Tag, ""), 3) & ",0" & IIf(lbSysbh.Text.Trim = "", "0", lbSysbh.Text.Trim)
                strSql = strSql & ",0" & sysUtils.readValue(DirectCast(sender, System.Windows.Forms.ToolStripItem).Tag, "")
                strSql = strSql & ",0" & pubEmpId.ToString.Trim
                strSql = strSql & "," & sysUtils.AddYh(pubEmpNo, 3)
                strSql = strSql & ",N" & sysUtils.AddYh(pubEmpNam, 3)
                strSql = strSql & ",0" & pubDepId.ToString.Trim
                strSql = strSql & "," & sysUtils.AddYh(pubDepNo, 3)
                strSql = strSql & ",N" & sysUtils.AddYh(pubDepNam, 3)
                ' DAT is built as text from today's date and the long time string, whose format
                ' follows the current culture.
                strSql = strSql & "," & sysUtils.AddYh(Format(Date.Today, "yyyy-MM-dd ") & TimeOfDay.ToLongTimeString.Trim, 3)
                strSql = strSql & ",1,N" & sysUtils.AddYh(strSQLB.Trim, 3) & ")"
                sysUtils.ExecSQL(strSql, False, pubRead2, True, pubComm2)


                '更新最后审核人标记
                pubStrTmp2 = " WHERE ISLASTOK=1 AND ITEMID=0" & sysUtils.readValue(DirectCast(sender, System.Windows.Forms.ToolStripItem).Tag, "")
                ' TOP 1 ITEMID yields the step's own id when its ISLASTOK flag is set, else
                ' nothing, which becomes "0".
                strSql = sysUtils.readValue(sysUtils.getFieldValue("TBYSFLOW", " TOP 1 ITEMID", pubStrTmp2), "")
                strSql = IIf(strSql.Trim = "", "0", strSql)
                ' The follow-up runs only when this step is flagged as the last approver. A result
                ' of "0" differs from a Tag such as 57, so the block is skipped.
                If Convert.ToInt64(strSql) = Convert.ToInt64(sysUtils.readValue(DirectCast(sender, System.Windows.Forms.ToolStripItem).Tag, "")) Then
                    pubStrTmp2 = " WHERE ITEMID=0" & sysUtils.readValue(DirectCast(sender, System.Windows.Forms.ToolStripItem).Tag, "")
                    strSql = sysUtils.readValue(sysUtils.getFieldValue("TBYSFLOW", "HJFH_F", pubStrTmp2), "")
                    ' A blank menu item carries the step's HJFH_F value as its Tag, so EHandlerSH2
                    ' runs as if an item with that Tag had been clicked.
                    Dim tsmt As ToolStripMenuItem = New ToolStripMenuItem("")
                    tsmt.Tag = strSql
                    Call EHandlerSH2(tsmt, Nothing)

                    ' ISLASTOK is cleared afterwards, so this step's follow-up runs only once.
                    strSql = "UPDATE TBYSFLOW SET ISLASTOK=0 WHERE ITEMID=0" & sysUtils.readValue(DirectCast(sender, System.Windows.Forms.ToolStripItem).Tag, "")
                    sysUtils.ExecSQL(strSql, False, pubRead2, True, pubComm2)
                End If

                strTableID = strSQLA
                strTabXh = strSQLB

            ElseIf pubStrTmp1.ToUpper.Trim = "YEH" Then

                ' YEH only writes the TBYSFLOWDET row: no TBYSFLOW flags change and no
                ' last-approver follow-up runs.
                strSql = "INSERT INTO TBYSFLOWDET (MODH,SYSH,FLOWID,EMPID,EMPNO,EMPNAM,DEPID,DEPNO,DEPNAM,DAT,ISOK,MEMO) "
                strSql = strSql & " VALUES(N" & sysUtils.AddYh(sysUtils.readValue(Me.Tag, ""), 3) & ",0" & IIf(lbSysbh.Text.Trim = "", "0", lbSysbh.Text.Trim)
                strSql = strSql & ",0" & sysUtils.readValue(DirectCast(sender, System.Windows.Forms.ToolStripItem).Tag, "")
                strSql = strSql & ",0" & pubEmpId.ToString.Trim
                strSql = strSql & "," & sysUtils.AddYh(pubEmpNo, 3)
                strSql = strSql & ",N" & sysUtils.AddYh(pubEmpNam, 3)
                strSql = strSql & ",0" & pubDepId.ToString.Trim
                strSql = strSql & "," & sysUtils.AddYh(pubDepNo, 3)
                strSql = strSql & ",N" & sysUtils.AddYh(pubDepNam, 3)
                strSql = strSql & "," & sysUtils.AddYh(Format(Date.Today, "yyyy-MM-dd ") & TimeOfDay.ToLongTimeString.Trim, 3)
                strSql = strSql & ",1,N" & sysUtils.AddYh(strSQLB.Trim, 3) & ")"
                sysUtils.ExecSQL(strSql, False, pubRead2, True, pubComm2)

                strTableID = strSQLA
                strTabXh = strSQLB

            ElseIf pubStrTmp1.ToUpper.Trim = "NO" Then

                ' NO starts with the same batch and last-approver follow-up as YES.
                strSql = "UPDATE TBYSFLOW SET ISHOT=1,ISOK=0,CHK=0 "

                strSql = strSql & " WHERE ISFLAG=1 AND ITEMID=0" & sysUtils.readValue(DirectCast(sender, System.Windows.Forms.ToolStripItem).Tag, "")

                strSql = strSql & ";UPDATE TBYSFLOW SET ISHOT=0 "
                strSql = strSql & " WHERE MODH=0" & sysUtils.readValue(Me.Tag, "") & " AND SYSH=0" & IIf(lbSysbh.Text.Trim = "", "0", lbSysbh.Text.Trim)
                strSql = strSql & " AND ITEMID<>0" & sysUtils.readValue(DirectCast(sender, System.Windows.Forms.ToolStripItem).Tag, "")

                strSql = strSql & ";INSERT INTO TBYSFLOWDET (MODH,SYSH,FLOWID,EMPID,EMPNO,EMPNAM,DEPID,DEPNO,DEPNAM,DAT,ISOK,MEMO) "
                strSql = strSql & " VALUES(N" & sysUtils.AddYh(sysUtils.readValue(Me.Tag, ""), 3) & ",0" & IIf(lbSysbh.Text.Trim = "", "0", lbSysbh.Text.Trim)
                strSql = strSql & ",0" & sysUtils.readValue(DirectCast(sender, System.Windows.Forms.ToolStripItem).Tag, "")
                strSql = strSql & ",0" & pubEmpId.ToString.Trim
                strSql = strSql & "," & sysUtils.AddYh(pubEmpNo, 3)
                strSql = strSql & ",N" & sysUtils.AddYh(pubEmpNam, 3)
                strSql = strSql & ",0" & pubDepId.ToString.Trim
                strSql = strSql & "," & sysUtils.AddYh(pubDepNo, 3)
                strSql = strSql & ",N" & sysUtils.AddYh(pubDepNam, 3)
                strSql = strSql & "," & sysUtils.AddYh(Format(Date.Today, "yyyy-MM-dd ") & TimeOfDay.ToLongTimeString.Trim, 3)
                strSql = strSql & ",1,N" & sysUtils.AddYh(strSQLB.Trim, 3) & ")"
                sysUtils.ExecSQL(strSql, False, pubRead2, True, pubComm2)

                '更新最后审核人标记
                pubStrTmp2 = " WHERE ISLASTOK=1 AND ITEMID=0" & sysUtils.readValue(DirectCast(sender, System.Windows.Forms.ToolStripItem).Tag, "")
                strSql = sysUtils.readValue(sysUtils.getFieldValue("TBYSFLOW", " TOP 1 ITEMID", pubStrTmp2), "")
                strSql = IIf(strSql.Trim = "", "0", strSql)
                If Convert.ToInt64(strSql) = Convert.ToInt64(sysUtils.readValue(DirectCast(sender, System.Windows.Forms.ToolStripItem).Tag, "")) Then
                    pubStrTmp2 = " WHERE ITEMID=0" & sysUtils.readValue(DirectCast(sender, System.Windows.Forms.ToolStripItem).Tag, "")
                    strSql = sysUtils.readValue(sysUtils.getFieldValue("TBYSFLOW", "HJFH_F", pubStrTmp2), "")
                    Dim tsmt As ToolStripMenuItem = New ToolStripMenuItem("")
                    tsmt.Tag = strSql
                    Call EHandlerSH2(tsmt, Nothing)

                    strSql = "UPDATE TBYSFLOW SET ISLASTOK=0 WHERE ITEMID=0" & sysUtils.readValue(DirectCast(sender, System.Windows.Forms.ToolStripItem).Tag, "")
                    sysUtils.ExecSQL(strSql, False, pubRead2, True, pubComm2)
                End If

                ' Then every step of this module and bill is reset to ISHOT=0, ISOK=0, and only
                ' steps with ISFIRSTHJ=1 (null taken as 0) become current again. Because this runs
                ' after the first batch, it overrides the ISHOT that batch set.
                strSql = "UPDATE TBYSFLOW SET ISHOT=0,ISOK=0 WHERE (MODH=0" & sysUtils.readValue(Me.Tag, "") & " AND SYSH=0" & IIf(lbSysbh.Text.Trim = "", "0", lbSysbh.Text.Trim) & ")"
                strSql = strSql & ";UPDATE TBYSFLOW SET ISHOT=1 WHERE ISNULL(ISFIRSTHJ,0)=1 AND (MODH=0" & sysUtils.readValue(Me.Tag, "") & " AND SYSH=0" & IIf(lbSysbh.Text.Trim = "", "0", lbSysbh.Text.Trim) & ")"
                sysUtils.ExecSQL(strSql, False, pubRead2, True, pubComm2)

                strTableID = strSQLA
                strTabXh = strSQLB

            End If

        Else
            ' The shared variables the dialog would have set are given fixed values instead.
            pubStrTmp1 = "No"
            pubStrTmp2 = ""

            strTableID = strSQLA
            strTabXh = strSQLB

        End If

    End Sub
#End Region

End Class
