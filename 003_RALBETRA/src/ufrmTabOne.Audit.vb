Imports JalsaVio

Partial Public Class ufrmTabOne
    Inherits JalsaVio.ufrmCommon

    ''' <summary>
    ''' Applies one approval stage to the current master record when a menu item is clicked. The
    ''' item's Tag (A, B, C, D or U) picks the HJ1 to HJ5 group of keys in myhashTab, which names
    ''' the status field, stamp fields, extra condition, procedure and form controls for that stage.
    ''' The handler first checks through getFieldValue that the record still meets the stage's
    ''' condition, and shows the FY11 message and stops if it does not. It then writes the new
    ''' status and stamps in one update, logs a row to tbsysevent and copies the stamps into the
    ''' matching edtForm controls. ExeCheck and oChkData are called only after the update and log
    ''' statements have run.
    ''' </summary>
    Private Sub EHandlerSH1(ByVal sender As Object, ByVal e As EventArgs)
        Dim strY As String = ""

        Dim strFIED_PROC As String = ""
        Dim strFIED_INSNAM As String = "" : Dim strFIED_INSGH As String = ""
        Dim strFIED_INSDAT As String = ""
        Dim strFIED_CXS As String = "" : Dim strFIED_PIC As String = ""
        Dim strFIED_PICF As String = "" : Dim strFIED_HJNAM As String = ""
        Dim strSubmitData As String = "" : Dim strQHs As String = ""
        Dim strBtnTgz As String = "" : Dim strBtnBtgz As String = ""
        Dim StrNam As String = ""
        Dim edtControlDat As Control
        Dim edtControlUser As Control
        Dim edtControlGh As Control
        Dim edtControlhjst As Control
        ' Both flags are fixed here: strBtnTgz is "Yes" and strBtnBtgz is empty, so every later
        ' IIf on strBtnTgz takes its "Yes" branch.
        pubStrTmp1 = "Yes" : pubStrTmp2 = "" : strBtnTgz = pubStrTmp1 : strBtnBtgz = pubStrTmp2
        ' FY11 holds the rejection message; when it reads back blank, the built-in text at the
        ' check step is shown instead.
        StrNam = readValue(myhashTab("FY11"), "").ToString.Trim

        ' strY first holds the stage letter from the Tag, then the status field name, then the
        ' whole update statement, which is why the last step reads the Tag again rather than strY.
        strY = DirectCast(sender, ToolStripMenuItem).Tag.ToString.Trim
        Select Case strY
            Case "A"
                pubStrTmp1 = myhashTab("HJ1_KSZT").ToString.Trim
                ' With strBtnTgz set to "Yes" above, this picks the JSZT value, which becomes
                ' strSubmitData and so the status the update writes; the other stages follow the
                ' same pattern.
                pubStrTmp2 = IIf(strBtnTgz.Trim = "Yes", myhashTab("HJ1_JSZT").ToString.Trim, myhashTab("HJ1_FDZT").ToString.Trim)
                strY = myhashTab("HJ1_INSSTAFIED").ToString.Trim
                strFIED_CXS = myhashTab("HJ1_COND").ToString.Trim
                strFIED_INSNAM = myhashTab("HJ1_INSNAMFIED").ToString.Trim
                strFIED_INSGH = myhashTab("HJ1_INSGHFIED").ToString.Trim
                strFIED_INSDAT = myhashTab("HJ1_INSDATFIED").ToString.Trim
                strFIED_PROC = myhashTab("HJ1_PROC").ToString.Trim
                strFIED_PIC = myhashTab("HJ1_PIC").ToString.Trim
                strFIED_PICF = myhashTab("HJ1_PIC_F").ToString.Trim
                strFIED_HJNAM = myhashTab("HJ1_HJNAM").ToString.Trim
                ' The four controls are members of edtForm for this stage; the IsNot Nothing
                ' checks further down let any of them be absent.
                edtControlhjst = edtForm.HJ1_Stat
                edtControlDat = edtForm.HJ1_Date
                edtControlUser = edtForm.HJ1_User
                edtControlGh = edtForm.HJ1_GH
            Case "B"
                pubStrTmp1 = myhashTab("HJ2_KSZT").ToString.Trim
                pubStrTmp2 = IIf(strBtnTgz.Trim = "Yes", myhashTab("HJ2_JSZT").ToString.Trim, myhashTab("HJ2_FDZT").ToString.Trim)
                strY = myhashTab("HJ2_INSSTAFIED").ToString.Trim
                strFIED_CXS = myhashTab("HJ2_COND").ToString.Trim
                strFIED_INSNAM = myhashTab("HJ2_INSNAMFIED").ToString.Trim
                strFIED_INSGH = myhashTab("HJ2_INSGHFIED").ToString.Trim
                strFIED_INSDAT = myhashTab("HJ2_INSDATFIED").ToString.Trim
                strFIED_PROC = myhashTab("HJ2_PROC").ToString.Trim
                strFIED_PIC = myhashTab("HJ2_PIC").ToString.Trim
                strFIED_PICF = myhashTab("HJ2_PIC_F").ToString.Trim
                strFIED_HJNAM = myhashTab("HJ2_HJNAM").ToString.Trim
                edtControlhjst = edtForm.HJ2_Stat
                edtControlDat = edtForm.HJ2_Date
                edtControlUser = edtForm.HJ2_User
                edtControlGh = edtForm.HJ2_GH
            Case "C"
                pubStrTmp1 = myhashTab("HJ3_KSZT").ToString.Trim
                pubStrTmp2 = IIf(strBtnTgz.Trim = "Yes", myhashTab("HJ3_JSZT").ToString.Trim, myhashTab("HJ3_FDZT").ToString.Trim)
                strY = myhashTab("HJ3_INSSTAFIED").ToString.Trim
                strFIED_CXS = myhashTab("HJ3_COND").ToString.Trim
                strFIED_INSNAM = myhashTab("HJ3_INSNAMFIED").ToString.Trim
                strFIED_INSGH = myhashTab("HJ3_INSGHFIED").ToString.Trim
                strFIED_INSDAT = myhashTab("HJ3_INSDATFIED").ToString.Trim
                strFIED_PROC = myhashTab("HJ3_PROC").ToString.Trim
                strFIED_PIC = myhashTab("HJ3_PIC").ToString.Trim
                strFIED_PICF = myhashTab("HJ3_PIC_F").ToString.Trim
                strFIED_HJNAM = myhashTab("HJ3_HJNAM").ToString.Trim
                edtControlhjst = edtForm.HJ3_Stat
                edtControlDat = edtForm.HJ3_Date
                edtControlUser = edtForm.HJ3_User
                edtControlGh = edtForm.HJ3_GH
            Case "D"
                pubStrTmp1 = myhashTab("HJ4_KSZT").ToString.Trim
                pubStrTmp2 = IIf(strBtnTgz.Trim = "Yes", myhashTab("HJ4_JSZT").ToString.Trim, myhashTab("HJ4_FDZT").ToString.Trim)
                strY = myhashTab("HJ4_INSSTAFIED").ToString.Trim
                strFIED_CXS = myhashTab("HJ4_COND").ToString.Trim
                strFIED_INSNAM = myhashTab("HJ4_INSNAMFIED").ToString.Trim
                strFIED_INSGH = myhashTab("HJ4_INSGHFIED").ToString.Trim
                strFIED_INSDAT = myhashTab("HJ4_INSDATFIED").ToString.Trim
                strFIED_PROC = myhashTab("HJ4_PROC").ToString.Trim
                strFIED_PIC = myhashTab("HJ4_PIC").ToString.Trim
                strFIED_PICF = myhashTab("HJ4_PIC_F").ToString.Trim
                strFIED_HJNAM = myhashTab("HJ4_HJNAM").ToString.Trim
                edtControlhjst = edtForm.HJ4_Stat
                edtControlDat = edtForm.HJ4_Date
                edtControlUser = edtForm.HJ4_User
                edtControlGh = edtForm.HJ4_GH
            Case "U"
                pubStrTmp1 = myhashTab("HJ5_KSZT").ToString.Trim
                pubStrTmp2 = IIf(strBtnTgz.Trim = "Yes", myhashTab("HJ5_JSZT").ToString.Trim, myhashTab("HJ5_FDZT").ToString.Trim)
                strY = myhashTab("HJ5_INSSTAFIED").ToString.Trim
                strFIED_CXS = myhashTab("HJ5_COND").ToString.Trim
                strFIED_INSNAM = myhashTab("HJ5_INSNAMFIED").ToString.Trim
                strFIED_INSGH = myhashTab("HJ5_INSGHFIED").ToString.Trim
                strFIED_INSDAT = myhashTab("HJ5_INSDATFIED").ToString.Trim
                strFIED_PROC = myhashTab("HJ5_PROC").ToString.Trim
                strFIED_PIC = myhashTab("HJ5_PIC").ToString.Trim
                strFIED_PICF = myhashTab("HJ5_PIC_F").ToString.Trim
                strFIED_HJNAM = myhashTab("HJ5_HJNAM").ToString.Trim
                edtControlhjst = edtForm.HJ5_Stat
                edtControlDat = edtForm.HJ5_Date
                edtControlUser = edtForm.HJ5_User
                edtControlGh = edtForm.HJ5_GH
            ' Any other Tag, including an empty one, leaves before anything is read from or
            ' written to the database.
            Case Else
                Exit Sub
        End Select
        strSubmitData = pubStrTmp2
        '[1]检查是否可以在此种情况下执行相关的功能处理操作
        strQHs = " where (" & myhashTab("MASTKEY").ToString.Trim & "=0" & lbSysbh.Text.Trim & ") " & returnStr(strFIED_CXS.Trim = "", "", " and " & strFIED_CXS.Trim) & getImpcond(991, "", "")
        ' String.Replace is case-sensitive, so the two spellings of the employee-number
        ' placeholder each need their own call; any other spelling stays in the SQL as written.
        strQHs = strQHs.Replace("@EMPNO", pubEmpNo)
        strQHs = strQHs.Replace("@EmpNo", pubEmpNo)
        strQHs = strQHs.Replace("@EmpNam", pubEmpNam)
        strQHs = strQHs.Replace("@DepNo", pubDepNo)
        strQHs = strQHs.Replace("@DepNam", pubDepNam)
        strQHs = strQHs.Replace("@DepId", pubDepId)
        ' getFieldValue looks up MASTKEY in MASTTAB under this clause; a blank result means the
        ' record does not match the stage condition, and nothing is written.
        strQHs = getFieldValue(myhashTab("MASTTAB").ToString.Trim, myhashTab("MASTKEY").ToString.Trim, strQHs)
        If strQHs.ToString.Trim = "" Then
            MsgBox(readValue(IIf(StrNam.Trim = "", "处理被取消:违背操作规则！", StrNam), ShowTyp), MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        '[2]正式更新主表资料
        strY = "update " & myhashTab("MASTTAB").ToString.Trim & " set " & strY & "=N" & AddYh(strSubmitData, 0)
        ' Each stamp column is appended only when its field name is configured, so a stage may set
        ' just the status; the date uses a fixed yyyy-MM-dd layout plus the long time string.
        strY &= returnStr(strFIED_INSDAT.Trim = "", "", "," & strFIED_INSDAT & "=N" & AddYh(Format(Date.Today, "yyyy-MM-dd") & " " & TimeOfDay.ToLongTimeString.Trim, 3))
        strY &= returnStr(strFIED_INSNAM.Trim = "", "", "," & strFIED_INSNAM & "=N" & AddYh(pubEmpNam, 3))
        strY &= returnStr(strFIED_INSGH.Trim = "", "", "," & strFIED_INSGH & "=N" & AddYh(pubEmpNo, 3))
        ' With strBtnTgz "Yes" this writes "1"; the PIC_F column then receives strBtnBtgz, which
        ' is empty here.
        strY &= returnStr(strFIED_PIC.Trim = "", "", "," & strFIED_PIC & "=N" & AddYh(IIf(strBtnTgz = "Yes", "1", "0"), 3))
        strY &= returnStr(strFIED_PICF.Trim = "", "", "," & strFIED_PICF & "=N" & AddYh(strBtnBtgz, 3))
        ' Unlike the check step, the key value here is lbSysbh without the leading 0.
        strY = strY & " where " & myhashTab("MASTKEY").ToString.Trim & "=" & lbSysbh.Text.Trim
        ' The log insert that follows stores the menu caption in shtyp, and with the flags above
        ' its advice reads "同意:照此执行!". Its date comes from FormatDateTime with GeneralDate, so
        ' that layout follows the current culture, unlike the fixed format in the update.
        ExecSQL(strY, False, Nothing, True, Nothing)
        '[3]记录事件
        ExecSQL("insert into tbsysevent (bh,shtyp,dat,empno,empnam,eventstr,sysbh,myadvice) values(" & myhashTab("BH") & ",N'[处理->" & DirectCast(sender, ToolStripMenuItem).Text.Trim & "]',N" & _
        AddYh(FormatDateTime(Today, DateFormat.GeneralDate).Trim & " " & TimeOfDay.ToLongTimeString.Trim, 3) & "," & AddYh(pubEmpNo, 3) & ",N" & AddYh(pubEmpNam, 3) & ",N'执行资料的处理操作',0" & lbSysbh.Text.Trim & ",N" & AddYh(IIf(strBtnTgz.Trim = "Yes", "同意:", "不同意:") & IIf(strBtnBtgz.Trim = "", "照此执行!", strBtnBtgz), 3) & ")", False, Nothing, True, Nothing)
        ' The controls receive the same date layout, name and number that the update wrote, so the
        ' form shows the stored values.
        If edtControlDat IsNot Nothing Then
            edtControlDat.Text = Format(Date.Today, "yyyy-MM-dd") & " " & TimeOfDay.ToLongTimeString.Trim
        End If
        If edtControlUser IsNot Nothing Then
            edtControlUser.Text = pubEmpNam
        End If
        If edtControlGh IsNot Nothing Then
            edtControlGh.Text = pubEmpNo
        End If
        If edtControlhjst IsNot Nothing Then
            ' The status control gets strSubmitData, the same value written to the status field.
            edtControlhjst.Text = strSubmitData
        End If
        ' ExeCheck receives the stage's PROC value, the record number and the StrbhControl text;
        ' its returned text is passed through readValue with ShowTyp and shown.
        MsgBox(readValue(ExeCheck(strFIED_PROC, lbSysbh.Text.Trim, edtForm.StrbhControl.Text.Trim, ""), ShowTyp), MsgBoxStyle.OkOnly)
        '[4]定制-第二阶段的事件处理操作
        oChkData(Nothing, DirectCast(sender, ToolStripMenuItem).Tag.ToString.Trim, strFIED_HJNAM)

    End Sub

End Class
