Option Explicit On
Imports JalsaVio
Imports JalsaVio.sysUtils

Partial Public Class ufrmTabOne
    Inherits JalsaVio.ufrmCommon

    Protected Friend WithEvents chkFormat As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' On every activation the editor is put in kind 1, the form is maximized and the date picker
    ''' is brought to the front so it is not hidden behind other controls.
    ''' </summary>
    Private Sub ufrmTabOne_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        edtForm.FormKind = 1
        Me.WindowState = FormWindowState.Maximized
        dat.BringToFront()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Picking a date commits it to txtDat. The second hide is redundant because selectDat already
    ''' hides the picker.
    ''' </summary>
    Private Sub dat_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles dat.DateSelected
        selectDat(False)
        dat.Visible = False
    End Sub

    ''' <summary>
    ''' blCancel = True only hides the picker and leaves txtDat unchanged. Otherwise the selected
    ''' start date is written in year-month-day form with dashes.
    ''' </summary>
    Private Sub selectDat(ByVal blCancel As Boolean)
        dat.Visible = False

        If Not blCancel Then
            txtDat.Text = Format(dat.SelectionStart, "yyyy-MM-dd")
        End If
    End Sub

    ''' <summary>
    ''' Menu captions go through readValue with ShowTyp for display, covering top-level items and
    ''' one level of drop-down items. ModInit must fill myhashTab before any later step reads its
    ''' keys.
    ''' </summary>
    Private Sub ufrmTabOne_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For i As Integer = 0 To cmsMenu.Items.Count - 1
            cmsMenu.Items(i).Text = readValue(cmsMenu.Items(i).Text, ShowTyp)
            ' The exact type-name test skips separators and other non-menu items, which have no
            ' DropDownItems.
            If cmsMenu.Items(i).GetType.Name = "ToolStripMenuItem" Then
                For j As Integer = 0 To CType(cmsMenu.Items(i), ToolStripMenuItem).DropDownItems.Count - 1
                    CType(cmsMenu.Items(i), ToolStripMenuItem).DropDownItems(j).Text = readValue(CType(cmsMenu.Items(i), ToolStripMenuItem).DropDownItems(j).Text.Trim, ShowTyp)
                Next
            End If
        Next

        ModInit(Me.Tag.ToString.Trim, myhashTab)
        iniShowform(myhashTab)
        ' Prefixing "0" keeps the WHERE clause numeric when the tag is empty: tag "15" gives
        ' BH=015, and an empty tag gives BH=0. Any value other than "Y" is stored as "N", so later
        ' checks compare only against "Y".
        Dim pStr As String = readValue(getFieldValue("TBSYSMENUEXT", "ISFLOW", "WHERE BH=0" & readValue(Me.Tag, "")), "")
        If Not myhashTab.Contains("ISFLOW") Then
            myhashTab.Add("ISFLOW", IIf(pStr = "Y", "Y", "N"))
        Else
            myhashTab("ISFLOW") = IIf(pStr = "Y", "Y", "N")
        End If
        dgvView.Tag = myhashTab("MGRDTAB")
        Me.Text = readValue(myhashTab("MODNAM"), ShowTyp)

    End Sub

    ''' <summary>
    ''' closeAll runs before Close so the form's shared resources are released first.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        GC.Collect()
        closeAll(Me)
        Me.Close()
    End Sub


    Friend Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        dat.Visible = False
        edtForm.AddData(False)
        ' Each action button is enabled only when the user has the global right (pubEmpTrant =
        ' "1") or the module right T3–T7 is "1". The record number in lbSysbh must also be neither
        ' blank nor "0". Print additionally needs CANPRT not "N" and a report name.
        Button2.Enabled = (pubEmpTrant = "1" Or myhashTab("T3") = "1") And (lbSysbh.Text <> "" And lbSysbh.Text <> "0")
        Button4.Enabled = (pubEmpTrant = "1" Or myhashTab("T4") = "1") And myhashTab("CANPRT") <> "N" And (lbSysbh.Text <> "" And lbSysbh.Text <> "0" And edtForm.PrintRepName <> "")
        Button5.Enabled = (pubEmpTrant = "1" Or myhashTab("T5") = "1") And (lbSysbh.Text <> "" And lbSysbh.Text <> "0")
        Button6.Enabled = (pubEmpTrant = "1" Or myhashTab("T6") = "1") And (lbSysbh.Text <> "" And lbSysbh.Text <> "0")
        btnLook.Enabled = (pubEmpTrant = "1" Or myhashTab("T7") = "1") And (lbSysbh.Text <> "" And lbSysbh.Text <> "0")
        ' In a flow module, each of the approval steps 2 to 5 receives step 1's status, user,
        ' date, GH value and signature. They are Nothing when step 1's value is Nothing.
        If myhashTab("ISFLOW") = "Y" Then
            edtForm.HJ2_Stat = IIf(edtForm.HJ1_Stat Is Nothing, Nothing, edtForm.HJ1_Stat)
            edtForm.HJ3_Stat = IIf(edtForm.HJ1_Stat Is Nothing, Nothing, edtForm.HJ1_Stat)
            edtForm.HJ4_Stat = IIf(edtForm.HJ1_Stat Is Nothing, Nothing, edtForm.HJ1_Stat)
            edtForm.HJ5_Stat = IIf(edtForm.HJ1_Stat Is Nothing, Nothing, edtForm.HJ1_Stat)

            edtForm.HJ2_User = IIf(edtForm.HJ1_User Is Nothing, Nothing, edtForm.HJ1_User)
            edtForm.HJ3_User = IIf(edtForm.HJ1_User Is Nothing, Nothing, edtForm.HJ1_User)
            edtForm.HJ4_User = IIf(edtForm.HJ1_User Is Nothing, Nothing, edtForm.HJ1_User)
            edtForm.HJ5_User = IIf(edtForm.HJ1_User Is Nothing, Nothing, edtForm.HJ1_User)

            edtForm.HJ2_Date = IIf(edtForm.HJ1_Date Is Nothing, Nothing, edtForm.HJ1_Date)
            edtForm.HJ3_Date = IIf(edtForm.HJ1_Date Is Nothing, Nothing, edtForm.HJ1_Date)
            edtForm.HJ4_Date = IIf(edtForm.HJ1_Date Is Nothing, Nothing, edtForm.HJ1_Date)
            edtForm.HJ5_Date = IIf(edtForm.HJ1_Date Is Nothing, Nothing, edtForm.HJ1_Date)

            edtForm.HJ2_GH = IIf(edtForm.HJ1_GH Is Nothing, Nothing, edtForm.HJ1_GH)
            edtForm.HJ3_GH = IIf(edtForm.HJ1_GH Is Nothing, Nothing, edtForm.HJ1_GH)
            edtForm.HJ4_GH = IIf(edtForm.HJ1_GH Is Nothing, Nothing, edtForm.HJ1_GH)
            edtForm.HJ5_GH = IIf(edtForm.HJ1_GH Is Nothing, Nothing, edtForm.HJ1_GH)

            picSign2 = IIf(picSign1 Is Nothing, Nothing, picSign1)
            picSign3 = IIf(picSign1 Is Nothing, Nothing, picSign1)
            picSign4 = IIf(picSign1 Is Nothing, Nothing, picSign1)
            picSign5 = IIf(picSign1 Is Nothing, Nothing, picSign1)
        End If
    End Sub

    Protected Friend Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            dat.Visible = False
            ' SavData receives the current record number and reports success as a Boolean. Only on
            ' success, and only when T18 is "1", is an event row written.
            If edtForm.SavData(lbSysbh.Text.Trim) Then
                MsgBox(readValue("数据已经成功保存!", ShowTyp))
                If myhashTab("T18") = "1" Then
                    ' The event timestamp joins today's date with the long time string, and AddYh
                    ' quotes it. The record number is inserted unquoted.
                    Dim pStr As String = "insert into tbsysevent (bh,shtyp,dat,empno,empnam,eventstr,sysbh) values(" & myhashTab("BH") & ",N'[编辑->保存]',N" & _
                    AddYh(FormatDateTime(Today, DateFormat.GeneralDate).Trim & " " & TimeOfDay.ToLongTimeString.Trim, 3) & "," & _
                    AddYh(pubEmpNo, 3) & ",N" & AddYh(pubEmpNam, 3) & ",N'执行资料的更新保存操作'," & lbSysbh.Text.Trim & ")"
                    ExecSQL(pStr, False, Nothing, True, Nothing)
                End If
            End If
            ' Button states are recomputed after the save attempt because a successful save can
            ' leave lbSysbh holding a new record number.
            Button2.Enabled = (pubEmpTrant = "1" Or myhashTab("T3") = "1") And (lbSysbh.Text <> "" And lbSysbh.Text <> "0")
            Button4.Enabled = (pubEmpTrant = "1" Or myhashTab("T4") = "1") And myhashTab("CANPRT") <> "N" And (lbSysbh.Text <> "" And lbSysbh.Text <> "0" And edtForm.PrintRepName <> "")
            Button5.Enabled = (pubEmpTrant = "1" Or myhashTab("T5") = "1") And (lbSysbh.Text <> "" And lbSysbh.Text <> "0")
            Button6.Enabled = (pubEmpTrant = "1" Or myhashTab("T6") = "1") And (lbSysbh.Text <> "" And lbSysbh.Text <> "0")
            btnLook.Enabled = (pubEmpTrant = "1" Or myhashTab("T7") = "1") And (lbSysbh.Text <> "" And lbSysbh.Text <> "0")
        Catch Ex As Exception
            MsgBox(readValue(Ex.Message, ShowTyp))
            If Not (edtForm.Mainds.Tables(readValue(myhashTab("MASTTAB"), "")) Is Nothing) Then
                edtForm.Mainds.Tables(readValue(myhashTab("MASTTAB"), "")).RejectChanges()
            End If
        End Try
        ' closeAll runs whether the save succeeded, failed or threw.
        closeAll(Me)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The record number is read before DelData runs, so the event log records the row that was
        ' deleted even if the label changes afterwards.
        Dim pStr As String = lbSysbh.Text.Trim
        dat.Visible = False
        If MsgBox(readValue("确定要删除？", ShowTyp), MsgBoxStyle.YesNo, readValue("提醒", ShowTyp)) = MsgBoxResult.No Then Exit Sub
        showCursor(Me)
        If edtForm.DelData(lbSysbh.Text.Trim) Then
            MsgBox(readValue("已经完成删除!", ShowTyp))
            If myhashTab("T18") = "1" Then
                Dim pStrCmd As String = "insert into tbsysevent (bh,shtyp,dat,empno,empnam,eventstr,sysbh) values(" & myhashTab("BH") & ",N'[编辑->删除]'," & _
               AddYh(FormatDateTime(Today, DateFormat.GeneralDate).Trim & " " & TimeOfDay.ToLongTimeString.Trim, 3) & "," & _
               AddYh(pubEmpNo, 3) & ",N" & AddYh(pubEmpNam, 3) & ",N'执行资料的删除操作'," & pStr.Trim & ")"
                ExecSQL(pStrCmd, False, Nothing, True, Nothing)
            End If
        Else
            ' A failed delete shows the module's custom SC message when one is set, otherwise the
            ' default text.
            pStr = readValue(myhashTab("SC"), "")
            MsgBox(readValue(IIf(pStr = "", "操作违规:删除操作未能完成!", pStr), ShowTyp))
        End If
        closeAll(Me)
    End Sub

    ''' <summary>
    ''' This one handler serves both btnLook and Button3. It opens the flow view for this module and
    ''' record.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLook.Click, Button3.Click
        dat.Visible = False
        edtForm.LookFlow(myhashTab("BH"), lbSysbh.Text.Trim)
    End Sub

    Friend Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        dat.Visible = False
        ' The report window opens only when PrtData succeeds. Otherwise the user gets a message
        ' and nothing is shown.
        If Not edtForm.PrtData(lbSysbh.Text.Trim) Then
            MsgBox(readValue("打印未成功執行!", ShowTyp))
            Exit Sub
        End If
        Dim cfrm As New ufrmShowRep
        cfrm.Show()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim SqlCmd As String = ""
        dat.Visible = False
        ' A record must be saved before it can be checked. A blank or "0" number stops here.
        If lbSysbh.Text = "" Or lbSysbh.Text = "0" Then
            MsgBox(readValue("先点击[存储]按钮!", ShowTyp))
            Exit Sub
        End If
        ' For flow modules the popup menu is rebuilt with the pending steps of this record. A step
        ' is listed only if it is marked hot (ISHOT = 1), not yet approved (ISOK = 0), and has the
        ' current employee as checker A, B or C. Steps are ordered by XH.
        If myhashTab("ISFLOW") = "Y" Then
            cmsPop.Items.Clear()

            SqlCmd = "SELECT HJFH,ITEMID,HJNAM FROM TBYSFLOW "
            SqlCmd &= "WHERE MODH=" & AddYh(myhashTab("BH").ToString, 3) & " AND SYSH=0" & lbSysbh.Text.Trim & " AND ISNULL(ISHOT,0)=1 "
            SqlCmd &= "AND (CHK_A=0" & pubEmpId & " OR CHK_B=0" & pubEmpId & " OR CHK_C=0" & pubEmpId & ") AND ISNULL(ISOK,0)=0 "
            SqlCmd &= "ORDER BY XH "
            ExecSQL(SqlCmd, True, pubRead1, True, Nothing)
            Do While pubRead1.Read
                ' Each menu item shows HJNAM and stores ITEMID in its Tag, and EHandlerSH3 handles
                ' its click.
                Dim theItem As ToolStripItem = cmsPop.Items.Add(readValue(pubRead1.GetValue(2), ShowTyp))
                AddHandler CType(theItem, ToolStripMenuItem).Click, AddressOf EHandlerSH3
                theItem.Tag = readValue(pubRead1.GetValue(1), "")
            Loop

        End If

        ' ChkData runs for every module, with or without the flow menu, and receives Button5 as
        ' its argument.
        edtForm.ChkData(Button5)
    End Sub

End Class
