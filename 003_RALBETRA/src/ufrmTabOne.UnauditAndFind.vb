Imports JalsaVio.sysUtils
Partial Public Class ufrmTabOne
    Inherits JalsaVio.ufrmCommon

    ''' <summary>
    ''' 取消审核事件处理过程
    ''' </summary>
    Private Sub EHandlerSH2(ByVal sender As Object, ByVal e As System.EventArgs)
        ' These four hold the edit-form controls (status, date, user, GH) of whichever HJ slot the
        ' menu item picks. They are filled before any use, because an unknown tag leaves the
        ' method early.
        Dim pubTb1 As Control
        Dim pubTb2 As Control
        Dim pubTb3 As Control
        Dim pubTb4 As Control
        Dim stmp As String = ""
        Dim strName As String = ""
        Dim strDat As String = ""
        Dim strGH As String = ""
        Dim strCon As String = ""
        Dim strRes As String = ""
        Dim strPic As String = ""
        Dim strPicf As String = ""

        Dim strValue As String = ""
        Dim oldValue As String = ""
        Dim newValue As String = ""
        Dim strExp As String = ""

        ' FY21 holds an optional custom message. It is shown instead of the built-in text when the
        ' record fails the condition check below, and readValue falls back to "" when it is
        ' absent.
        strValue = readValue(myhashTab("FY21"), "").ToString.Trim

        ' The menu item's Tag picks the slot: E, F, G, H and V map to the HJ1 to HJ5 setting keys.
        ' stmp is reused here: inside each branch it takes the status field name, and after the
        ' branch it holds the UPDATE text.
        stmp = CType(sender, ToolStripMenuItem).Tag.ToString.Trim
        If stmp = "E" Then
            ' pubStrTmp1 takes the KSZT setting, which becomes oldValue. newValue (CZNAM_F) is
            ' passed to oUnChkData at the end.
            pubStrTmp1 = myhashTab("HJ1_KSZT").ToString.Trim
            pubStrTmp2 = myhashTab("HJ1_JSZT").ToString.Trim
            stmp = myhashTab("HJ1_INSSTAFIED").ToString.Trim
            strCon = myhashTab("HJ1_COND_F").ToString.Trim
            strName = myhashTab("HJ1_INSNAMFIED").ToString.Trim
            strGH = myhashTab("HJ1_INSGHFIED").ToString.Trim
            strDat = myhashTab("HJ1_INSDATFIED").ToString.Trim
            strRes = myhashTab("HJ1_PROC_F").ToString.Trim
            strPic = myhashTab("HJ1_PIC").ToString.Trim
            strPicf = myhashTab("HJ1_PIC_F").ToString.Trim
            newValue = myhashTab("HJ1_CZNAM_F").ToString.Trim
            pubTb1 = edtForm.HJ1_Stat
            pubTb2 = edtForm.HJ1_Date
            pubTb3 = edtForm.HJ1_User
            pubTb4 = edtForm.HJ1_GH
        ElseIf stmp = "F" Then
            pubStrTmp1 = myhashTab("HJ2_KSZT").ToString.Trim
            pubStrTmp2 = myhashTab("HJ2_JSZT").ToString.Trim
            stmp = myhashTab("HJ2_INSSTAFIED").ToString.Trim
            strCon = myhashTab("HJ2_COND_F").ToString.Trim
            strGH = myhashTab("HJ2_INSGHFIED").ToString.Trim
            strName = myhashTab("HJ2_INSNAMFIED").ToString.Trim
            strDat = myhashTab("HJ2_INSDATFIED").ToString.Trim
            strRes = myhashTab("HJ2_PROC_F").ToString.Trim
            strPic = myhashTab("HJ2_PIC").ToString.Trim
            strPicf = myhashTab("HJ2_PIC_F").ToString.Trim
            newValue = myhashTab("HJ2_CZNAM_F").ToString.Trim
            pubTb1 = edtForm.HJ2_Stat
            pubTb2 = edtForm.HJ2_Date
            pubTb3 = edtForm.HJ2_User
            pubTb4 = edtForm.HJ2_GH
        ElseIf stmp = "G" Then
            pubStrTmp1 = myhashTab("HJ3_KSZT").ToString.Trim
            pubStrTmp2 = myhashTab("HJ3_JSZT").ToString.Trim
            stmp = myhashTab("HJ3_INSSTAFIED").ToString.Trim
            strCon = myhashTab("HJ3_COND_F").ToString.Trim
            strGH = myhashTab("HJ3_INSGHFIED").ToString.Trim
            strName = myhashTab("HJ3_INSNAMFIED").ToString.Trim
            strDat = myhashTab("HJ3_INSDATFIED").ToString.Trim
            strRes = myhashTab("HJ3_PROC_F").ToString.Trim
            strPic = myhashTab("HJ3_PIC").ToString.Trim
            strPicf = myhashTab("HJ3_PIC_F").ToString.Trim
            newValue = myhashTab("HJ3_CZNAM_F").ToString.Trim
            pubTb1 = edtForm.HJ3_Stat
            pubTb2 = edtForm.HJ3_Date
            pubTb3 = edtForm.HJ3_User
            pubTb4 = edtForm.HJ3_GH
        ElseIf stmp = "H" Then
            pubStrTmp1 = myhashTab("HJ4_KSZT").ToString.Trim
            pubStrTmp2 = myhashTab("HJ4_JSZT").ToString.Trim
            stmp = myhashTab("HJ4_INSSTAFIED").ToString.Trim
            strCon = myhashTab("HJ4_COND_F").ToString.Trim
            strGH = myhashTab("HJ4_INSGHFIED").ToString.Trim
            strName = myhashTab("HJ4_INSNAMFIED").ToString.Trim
            strDat = myhashTab("HJ4_INSDATFIED").ToString.Trim
            strRes = myhashTab("HJ4_PROC_F").ToString.Trim
            strPic = myhashTab("HJ4_PIC").ToString.Trim
            strPicf = myhashTab("HJ4_PIC_F").ToString.Trim
            newValue = myhashTab("HJ4_CZNAM_F").ToString.Trim
            pubTb1 = edtForm.HJ4_Stat
            pubTb2 = edtForm.HJ4_Date
            pubTb3 = edtForm.HJ4_User
            pubTb4 = edtForm.HJ4_GH
        ElseIf stmp = "V" Then
            pubStrTmp1 = myhashTab("HJ5_KSZT").ToString.Trim
            pubStrTmp2 = myhashTab("HJ5_JSZT").ToString.Trim
            stmp = myhashTab("HJ5_INSSTAFIED").ToString.Trim
            strCon = myhashTab("HJ5_COND_F").ToString.Trim
            strGH = myhashTab("HJ5_INSGHFIED").ToString.Trim
            strName = myhashTab("HJ5_INSNAMFIED").ToString.Trim
            strDat = myhashTab("HJ5_INSDATFIED").ToString.Trim
            strRes = myhashTab("HJ5_PROC_F").ToString.Trim
            strPic = myhashTab("HJ5_PIC").ToString.Trim
            strPicf = myhashTab("HJ5_PIC_F").ToString.Trim
            newValue = myhashTab("HJ5_CZNAM_F").ToString.Trim
            pubTb1 = edtForm.HJ5_Stat
            pubTb2 = edtForm.HJ5_Date
            pubTb3 = edtForm.HJ5_User
            pubTb4 = edtForm.HJ5_GH
        Else
            ' Any other tag does nothing, so no SQL runs and no log row is written.
            Exit Sub
        End If


        ' oldValue is the value written back into the status column and shown again in the status
        ' control.
        oldValue = pubStrTmp1

        ' The check clause matches the current record number from lbSysbh, adds COND_F when set,
        ' then appends getImpcond(992). Example: MASTKEY "sysbh", lbSysbh "15" and COND_F
        ' "stat='B'" give " where (sysbh=15)  and stat='B'" plus whatever getImpcond returns.
        strExp = " where (" & myhashTab("MASTKEY").ToString.Trim + "=" + lbSysbh.Text.Trim + ") " + returnStr(strCon.Trim = "", "", " and " + strCon.Trim) + getImpcond(992, "", "")
        ' Replace is case-sensitive, so both the @EMPNO and @EmpNo spellings need their own call
        ' to take the current user's number.
        strExp = strExp.Replace("@EMPNO", pubEmpNo)
        strExp = strExp.Replace("@EmpNo", pubEmpNo)
        strExp = strExp.Replace("@EmpNam", pubEmpNam)
        strExp = strExp.Replace("@DepNo", pubDepNo)
        strExp = strExp.Replace("@DepNam", pubDepNam)
        strExp = strExp.Replace("@DepId", pubDepId)
        ' getFieldValue reads MASTKEY from MASTTAB under that clause. A blank result means the
        ' record does not meet the condition, and the method stops before anything is changed.
        strExp = getFieldValue(myhashTab("MASTTAB").ToString.Trim, myhashTab("MASTKEY").ToString.Trim, strExp)
        If strExp.ToString.Trim = "" Then
            ' The FY21 text is used if present; otherwise the default message is shown.
            MsgBox(readValue(IIf(strValue.Trim() = "", "处理未能执行:违背操作规则！", strValue), ShowTyp), 0)
            Exit Sub
        End If
        ' The status field is set to oldValue as an N-prefixed literal quoted by AddYh. For
        ' example, a status field "st" and KSZT "A" give "update T set st=N'A'", assuming AddYh
        ' with mode 0 adds the quotes.
        stmp = "update " & myhashTab("MASTTAB").ToString.Trim + " set " + stmp + "=N" + AddYh(oldValue, 0)

        ' Each optional field is cleared only when its name is configured. GH, date and name
        ' fields are set to empty strings.
        stmp = stmp + returnStr(strGH.Trim = "", "", "," & strGH & "='' ") + returnStr(strDat.Trim = "", "", "," & strDat & "='' ") + returnStr(strName.Trim = "", "", "," & strName & "=''")

        ' The PIC field is numeric and reset to 0, while PIC_F is cleared as text. The WHERE that
        ' follows targets the same single record as the check above.
        stmp = stmp + returnStr(strPic.Trim = "", "", "," & strPic & "=0")
        stmp = stmp + returnStr(strPicf.Trim = "", "", "," & strPicf & "=''")
        stmp = stmp & " where " & myhashTab("MASTKEY").ToString.Trim & "=" & lbSysbh.Text.Trim
        ' The update runs before the log insert. The tbsysevent row records BH, the menu item's
        ' text, the current date and time, the user's number and name, and the record number.
        ExecSQL(stmp, False, Nothing, True, Nothing)
        '取消审核日志

        ExecSQL("insert into tbsysevent (bh,shtyp,dat,empno,empnam,eventstr,sysbh,myadvice) values(" & _
        myhashTab("BH") & "," + "N'[反处理" + "->" + CType(sender, ToolStripMenuItem).Text.Trim + "]'" + ",N" + _
        "" & AddYh(FormatDateTime(Today, DateFormat.GeneralDate).Trim + " " + TimeOfDay.ToLongTimeString.Trim, 3) + "," + AddYh(pubEmpNo, 3) + ",N" + AddYh(pubEmpNam, 3) + ",N'执行本笔资料的反处理操作'," & lbSysbh.Text.Trim + ",N'" + "撤消前一次处理" + "')", False, Nothing, True, Nothing)
        ' The on-screen fields are updated to match the database. Any control may be Nothing when
        ' the edit form does not carry that slot, hence the checks.
        If pubTb2 IsNot Nothing Then pubTb2.Text = ""
        If pubTb3 IsNot Nothing Then pubTb3.Text = ""
        If pubTb4 IsNot Nothing Then pubTb4.Text = ""
        If pubTb1 IsNot Nothing Then pubTb1.Text = oldValue


        ' ExeCheck runs the PROC_F setting with the record number and the edit form's StrbhControl
        ' text, and the message it returns is shown. oUnChkData then receives the original tag
        ' letter and newValue.
        MsgBox(readValue(ExeCheck(strRes, lbSysbh.Text.Trim, edtForm.StrbhControl.Text.Trim, ""), ShowTyp), 0)
        oUnChkData(CType(sender, ToolStripMenuItem).Tag.ToString.Trim, newValue)

    End Sub

    Private Sub tmsFindFirst_Click(sender As Object, e As EventArgs) Handles tmsFindFirst.Click
        ' A blank Mainsel selects every column. "(1=1)" lets each optional clause start with " and
        ' " whether or not earlier ones were added.
        pubStrTmp1 = "select " + returnStr(edtForm.Mainsel.Trim = "", "*", edtForm.Mainsel.Trim()) + " from " & myhashTab("MGRDTAB") & " where (1=1) "
        pubStrTmp1 = pubStrTmp1 + returnStr(edtForm.Firstwhe = "", "", " and " + edtForm.Firstwhe)
        pubStrTmp1 = pubStrTmp1 + returnStr(edtForm.Limitwhe = "", "", " and " + edtForm.Limitwhe)

        ' The same placeholders as the un-audit path are replaced, but here the second spelling is
        ' @EmpNO, not @EMPNO.
        pubStrTmp1 = pubStrTmp1.Replace("@EmpNo", pubEmpNo)
        pubStrTmp1 = pubStrTmp1.Replace("@EmpNO", pubEmpNo)
        pubStrTmp1 = pubStrTmp1.Replace("@EmpNam", pubEmpNam)
        pubStrTmp1 = pubStrTmp1.Replace("@DepNo", pubDepNo)
        pubStrTmp1 = pubStrTmp1.Replace("@DepNam", pubDepNam)
        pubStrTmp1 = pubStrTmp1.Replace("@DepId", pubDepId)
        edtForm.MainAdpt.SelectCommand.CommandText = pubStrTmp1
        ' The table is cleared first so rows from the previous query are not left mixed in with
        ' the new result.
        edtForm.Mainds.Tables(myhashTab("MASTTAB")).Clear()
        edtForm.MainAdpt.Fill(edtForm.Mainds, myhashTab("MASTTAB"))
    End Sub

    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click


        ' The search runs only when oInitData returns True.
        If oInitData() = False Then Exit Sub

        pubStrTmp2 = " where (1=1) "

        pubStrTmp1 = "select " + returnStr(edtForm.Mainsel.Trim = "", "*", edtForm.Mainsel.Trim()) + " from " & myhashTab("MGRDTAB")
        pubStrTmp2 = pubStrTmp2 + returnStr(edtForm.Limitwhe = "", "", " and " + edtForm.Limitwhe)
        pubStrTmp2 = pubStrTmp2 + returnStr(edtForm.Buildwhe.ToString.Trim = "", "", " and (" + edtForm.Buildwhe.ToString.Trim + ")")

        ' The inner filter (Limitwhe, Buildwhe) is wrapped in a subquery over SEARCHTABNAM, and
        ' the outer key is MASTKEY, or sysbh when MASTKEY is blank. Example: MASTKEY "id", CODENAM
        ' "code", SEARCHTABNAM "v_s", Limitwhe "a=1" and Buildwhe "b=2" give " where (1=1) and id
        ' in (select code from v_s where (1=1)  and a=1 and (b=2))".
        pubStrTmp2 = IIf(myhashTab("MASTKEY").ToString.Trim <> "", " where (1=1) and " + myhashTab("MASTKEY").ToString.Trim, " where (1=1) and sysbh ") & " in (select " & myhashTab("CODENAM") & " from " & myhashTab("SEARCHTABNAM") & pubStrTmp2 & ")"


        ' Buildord is appended last, so it must be a complete ordering clause or empty.
        edtForm.MainAdpt.SelectCommand.CommandText = pubStrTmp1 + pubStrTmp2 + edtForm.Buildord


        edtForm.MainAdpt.SelectCommand.CommandText = edtForm.MainAdpt.SelectCommand.CommandText.Replace("@EMPNO", pubEmpNo)
        edtForm.MainAdpt.SelectCommand.CommandText = edtForm.MainAdpt.SelectCommand.CommandText.Replace("@EmpNo", pubEmpNo)
        edtForm.MainAdpt.SelectCommand.CommandText = edtForm.MainAdpt.SelectCommand.CommandText.Replace("@EmpNam", pubEmpNam)
        edtForm.MainAdpt.SelectCommand.CommandText = edtForm.MainAdpt.SelectCommand.CommandText.Replace("@DepNo", pubDepNo)
        edtForm.MainAdpt.SelectCommand.CommandText = edtForm.MainAdpt.SelectCommand.CommandText.Replace("@DepNam", pubDepNam)
        edtForm.MainAdpt.SelectCommand.CommandText = edtForm.MainAdpt.SelectCommand.CommandText.Replace("@DepId", pubDepId)
        edtForm.Mainds.Tables(myhashTab("MASTTAB")).Clear()
        ' When ISBILL is "T", the table is still cleared but not refilled, which leaves the grid
        ' empty.
        If myhashTab("ISBILL") <> "T" Then edtForm.MainAdpt.Fill(edtForm.Mainds, myhashTab("MASTTAB"))
        ' Sizing only runs when chkFormat is ticked, matching chkFormat_Click.
        If chkFormat.Checked Then
            dgvView.AutoResizeRows()
            dgvView.AutoResizeColumns()
        End If
    End Sub

    Private Sub ExceptShowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmiSavlist.Click

        ' Grid edits are written back through MainAdpt, except when ISBILL is "T". This depends on
        ' the adapter having commands for the changed rows.
        If myhashTab("ISBILL") <> "T" Then edtForm.MainAdpt.Update(edtForm.Mainds, myhashTab("MASTTAB"))

    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        ' Pressing Enter in TextBox1 runs the same search as the Find button.
        If e.KeyCode = Keys.Enter Then btnFind_Click(sender, e)
    End Sub

    Private Sub tsmiCopy_Click(sender As Object, e As EventArgs) Handles tsmiCopy.Click
        edtForm.AddData(True)
    End Sub

    Private Sub tsmImport_Click(sender As Object, e As EventArgs) Handles tsmImport.Click
        ' ImpData receives this form's Tag, and the success message appears only when it returns
        ' True.
        If edtForm.ImpData(Tag.ToString.Trim) Then MsgBox(readValue("引入成功", ShowTyp), 0)
    End Sub

    Protected Friend Sub GridMouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs)

        ' Only the middle button is handled. pubStrTmp1 is "NoTrant" unless pubEmpTrant or the T22
        ' setting is "1", and pubStrTmp2 takes the grid's Tag. Both are set before dgvMouseUp is
        ' called.
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            pubStrTmp1 = IIf(Not (pubEmpTrant = "1" Or myhashTab("T22") = "1"), "NoTrant", "")
            pubStrTmp2 = readValue(CType(sender, DataGridView).Tag, "")
            dgvMouseUp(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The sender must be a TextBox, or the CType calls throw. Its Name is compared with each
    ''' HJn_GH control to choose picSign1 to picSign5, and a later match overrides an earlier one.
    ''' </summary>
    Private Sub PHandler(ByVal sender As Object, ByVal e As EventArgs)
        Dim EventStr As String = ""
        Dim pb As PictureBox
        If edtForm.HJ1_GH IsNot Nothing Then
            If CType(sender, TextBox).Name = edtForm.HJ1_GH.Name Then
                EventStr = edtForm.HJ1_GH.Text.Trim
                pb = Me.picSign1
            End If
        End If
        If edtForm.HJ2_GH IsNot Nothing Then
            If CType(sender, TextBox).Name = edtForm.HJ2_GH.Name Then
                EventStr = edtForm.HJ2_GH.Text.Trim
                pb = Me.picSign2
            End If
        End If
        If edtForm.HJ3_GH IsNot Nothing Then
            If CType(sender, TextBox).Name = edtForm.HJ3_GH.Name Then
                EventStr = edtForm.HJ3_GH.Text.Trim
                pb = Me.picSign3
            End If
        End If
        If edtForm.HJ4_GH IsNot Nothing Then
            If CType(sender, TextBox).Name = edtForm.HJ4_GH.Name Then
                EventStr = edtForm.HJ4_GH.Text.Trim
                pb = Me.picSign4
            End If
        End If
        If edtForm.HJ5_GH IsNot Nothing Then
            If CType(sender, TextBox).Name = edtForm.HJ5_GH.Name Then
                EventStr = edtForm.HJ5_GH.Text.Trim
                pb = Me.picSign5
            End If
        End If

        ' A sender that matches none of the GH controls leaves pb Nothing, so nothing is drawn.
        If pb Is Nothing Then Exit Sub

        ' A blank GH clears the picture. Otherwise the image is looked up in t_cusfiles by that
        ' value, and "SYS01" is tried when nothing loads. Any exception leaves the box empty.
        If EventStr.Trim = "" Then
            pb.Image = Nothing
        Else
            Try
                pb.Image = Nothing
                showPicout(pb, "t_cusfiles", "files", "cus", EventStr.Trim)
                If pb.Image Is Nothing Then showPicout(pb, "t_cusfiles", "files", "cus", "SYS01")
            Catch ex As Exception
                pb.Image = Nothing
            End Try
        End If

    End Sub 'PHandler

    Private Sub tsmiPase_Click(sender As Object, e As EventArgs) Handles tsmiPase.Click
        Dim strSel As DataGridViewCell
        Try
            ' Pasting is allowed only from a grid, identified by the type name DataGridView or
            ' RowMergeView.
            If Not cmsMenu.SourceControl.GetType().Name = "DataGridView" And Not cmsMenu.SourceControl.GetType().Name = "RowMergeView" Then
                MsgBox(readValue("本操作只有在表格中操作才有效(选中单元格后按Ctrl+C,然后拖动选中多个目标单元格后右击执行粘贴操作)", ShowTyp))
                Exit Sub
            End If
            ' At least two cells must be selected, because a single cell is rejected.
            If CType(cmsMenu.SourceControl, DataGridView).SelectedCells.Count <= 1 Then
                MsgBox(readValue("粘贴只针对多行单列单元格!", ShowTyp))
                Exit Sub
            End If
            ' Every selected cell receives the same clipboard text, set through its column name on
            ' its row.
            For Each strSel In CType(cmsMenu.SourceControl, DataGridView).SelectedCells
                CType(cmsMenu.SourceControl, DataGridView).Rows(strSel.RowIndex).Cells(CType(cmsMenu.SourceControl, DataGridView).Columns(strSel.ColumnIndex).Name).Value = System.Windows.Forms.Clipboard.GetDataObject().GetData(System.Windows.Forms.DataFormats.Text, False)
            Next
        Catch ep As Runtime.InteropServices.ExternalException
            MsgBox(ep.Message + "(粘贴单元格的操作前必须要先选中一个单元格并按Ctrl+C复制)")
        End Try
    End Sub

    Private Sub dat_DateChanged(sender As Object, e As DateRangeEventArgs) Handles dat.DateChanged
        ' Resetting the end to the start keeps the calendar to a single selected day.
        dat.SelectionEnd = dat.SelectionStart
    End Sub

    Private Sub chkFormat_Click(sender As Object, e As EventArgs) Handles chkFormat.Click
        If chkFormat.Checked Then
            dgvView.AutoResizeColumns()
            dgvView.AutoResizeRows()
        End If
    End Sub

    Private Sub dat_Leave(sender As Object, e As EventArgs) Handles dat.Leave
        ' The calendar is hidden as soon as it loses focus.
        dat.Visible = False
    End Sub
End Class
