' The nested TFrmEdit class supplies the edit-form operations for the tabbed form. It saves a
' record, opens a setup dialog, stores the grid layout, refreshes the form, generates new numbers
' and makes small changes to grid columns through input boxes. Every method finds the working form
' through ufrmMain.ActiveMdiChild and reads its configuration from that form's myhashTab, which
' holds the table name, key column, limit conditions and flow flag. A save runs in a fixed order:
' a modify-limit check against the stored row, the required-field check, a new number when the
' record has none, the form's oSavData, and then spCheckFlow. Module-level variables such as
' pubStrTmp3, pubTempHash1, pubStrTmp1 and pubComm1 carry state between these steps and the
' helpers they call.
Imports JalsaVio.frmCommon
Imports JalsaVio.sysUtils
Imports SqlOleDb


Imports JalsaVio
Partial Public Class ufrmTabOne
    Inherits JalsaVio.ufrmCommon

    ''' <summary>
    ''' After a successful save, SavData moves the form's BillState to bsBrowse.
    ''' </summary>
    Public Enum TBillState As Integer
        bsNew = 0
        bsBrowse = 1
    End Enum

    Partial Public Class TFrmEdit
        Implements Model.IEditForm

        ''' <summary>
        ''' These five containers are each handed to ShowValue during a save; ClearControl accepts
        ''' Nothing, so a form may leave some of them unset.
        ''' </summary>
        Friend EditContain1 As System.Windows.Forms.Control
        Friend EditContain2 As System.Windows.Forms.Control
        Friend EditContain3 As System.Windows.Forms.Control
        Friend EditContain4 As System.Windows.Forms.Control
        Friend EditContain5 As System.Windows.Forms.Control

        ''' <summary>
        ''' Returns False to stop the save at whichever check fails, so the caller keeps the form in
        ''' editing.
        ''' </summary>
        Public Function SavData(ByVal intBH As Long) As Boolean Implements Model.IEditForm.SavData
            'intBH - 当前编辑的笔号 0表示新增 其他表示编辑 (必须定义)
            '资料保存成功返回True，否则返回False
            '本窗体的保存逻辑
            Dim mySQL As String = ""
            Dim strSQL As String = ""

            Dim frm As Form = Form.ActiveForm
            Dim Ufrm As ufrmTabOne = ufrmMain.ActiveMdiChild


            mySQL = sysUtils.returnStr(sysUtils.readValue(Ufrm.myhashTab!HJ1_XGLIMIT, "").ToString.Trim = "", mySQL, sysUtils.readValue(Ufrm.myhashTab!HJ1_XGLIMIT, "").ToString.Trim)
            mySQL = sysUtils.returnStr(Ufrm.myhashTab!HJ2_XGLIMIT.ToString.Trim = "", mySQL, sysUtils.returnStr(mySQL.Trim <> "", mySQL + " or (", mySQL + "(") + Ufrm.myhashTab!HJ2_XGLIMIT.ToString.Trim + ")")
            mySQL = sysUtils.returnStr(Ufrm.myhashTab!HJ3_XGLIMIT.ToString.Trim = "", mySQL, sysUtils.returnStr(mySQL.Trim <> "", mySQL + " or (", mySQL + "(") + Ufrm.myhashTab!HJ3_XGLIMIT.ToString.Trim + ")")
            mySQL = sysUtils.returnStr(Ufrm.myhashTab!HJ4_XGLIMIT.ToString.Trim = "", mySQL, sysUtils.returnStr(mySQL.Trim <> "", mySQL + " or (", mySQL + "(") + Ufrm.myhashTab!HJ4_XGLIMIT.ToString.Trim + ")")

            mySQL = IIf(mySQL.Trim.Trim = "", "(1=1)", "(" + mySQL + ")")
            ' Placeholders are replaced as plain text with the current user's and department's
            ' values; Replace is case-sensitive, so both spellings of the employee-number token
            ' are handled.
            mySQL = mySQL.Replace("@EmpNo", pubEmpNo)
            mySQL = mySQL.Replace("@EmpNO", pubEmpNo)
            mySQL = mySQL.Replace("@EmpNam", pubEmpNam)
            mySQL = mySQL.Replace("@DepNo", pubDepNo)
            mySQL = mySQL.Replace("@DepNam", pubDepNam)
            mySQL = mySQL.Replace("@DepId", pubDepId)

            ' Looks up the key of the row being edited only if it also matches the limit
            ' condition, so a non-empty result means the record is locked by one of the limits.
            strSQL = sysUtils.readValue(getFieldValue(Ufrm.myhashTab!MASTTAB.ToString.Trim, Ufrm.myhashTab!MASTKEY.ToString.Trim, " where (" + Ufrm.myhashTab!MASTKEY.ToString.Trim + "=" + intBH.ToString.Trim + ") and " + mySQL), "")

            If mySQL.Trim <> "(1=1)" And strSQL.Trim <> "" Then
                ' Shows the configured BC text, or a default "this record may not be modified or
                ' saved" message when BC is blank.
                MsgBox(sysUtils.readValue(IIf(sysUtils.readValue(Ufrm.myhashTab!BC, "").ToString.Trim = "", "操作失败,本笔资料不允许被修改和存储！", sysUtils.readValue(Ufrm.myhashTab!BC, "").ToString.Trim), ShowTyp))
                Return False
            End If

            ' Cleared first so that only this pass of ShowValue calls counts; the code treats any
            ' text left in pubStrTmp3 afterwards as a missing required field.
            pubStrTmp3 = ""
            ShowValue(Me.EditContain1, Ufrm, Ufrm.dgvView, 2)
            ShowValue(Me.EditContain2, Ufrm, Ufrm.dgvView, 2)
            ShowValue(Me.EditContain3, Ufrm, Ufrm.dgvView, 2)
            ShowValue(Me.EditContain4, Ufrm, Ufrm.dgvView, 2)
            ShowValue(Me.EditContain5, Ufrm, Ufrm.dgvView, 2)
            If pubStrTmp3 <> "" Then
                ' The message tells the user that required items, shown by default with a yellow
                ' background, are still empty.
                MsgBox(sysUtils.readValue("有必填项目尚未填写！(默认黄色背景为必填项目)", ShowTyp))
                Return False
            End If

            Dim blNew As Boolean = False


            mySQL = Ufrm.lbSysbh.Text.Trim
            ' A number of "0" or blank marks a new record, which gets a system number from
            ' GetNewNO(0) before saving.
            If Ufrm.lbSysbh.Text.Trim = "0" Or Ufrm.lbSysbh.Text.Trim = "" Then
                Ufrm.lbSysbh.Text = GetNewNO(0)
                blNew = True
            Else
                blNew = False
            End If

            ' oSavData does the actual storing; everything after it depends on its result.
            If Ufrm.oSavData() Then
                Ufrm.BillState = ufrmTabOne.TBillState.bsBrowse

                ' Only two cases call spCheckFlow: a new record on a flow-enabled form, with
                ' @isdel 0, and an edited record on a form whose ISFLOW is not "Y", with @isdel 1.
                ' The other two combinations call nothing.
                If blNew And Ufrm.myhashTab!ISFLOW = "Y" Then
                    Dim cmdSourceUser1 As New OleDbParameter
                    cmdSourceUser1.ParameterName = "@did"
                    cmdSourceUser1.OleDbType = OleDbType.BigInt
                    cmdSourceUser1.Direction = ParameterDirection.Input
                    ' The record number goes in as @did, with "0" substituted when the label is
                    ' blank.
                    cmdSourceUser1.Value = IIf(Ufrm.lbSysbh.Text.Trim = "", "0", Ufrm.lbSysbh.Text.Trim)
                    '---------------------------------------------
                    Dim cmdSourceUser2 As New OleDbParameter
                    cmdSourceUser2.ParameterName = "@empid"
                    cmdSourceUser2.OleDbType = OleDbType.BigInt
                    cmdSourceUser2.Direction = ParameterDirection.Input
                    cmdSourceUser2.Value = sysUtils.pubEmpId
                    '---------------------------------------------
                    Dim cmdSourceUser3 As New OleDbParameter
                    cmdSourceUser3.ParameterName = "@modh"
                    cmdSourceUser3.OleDbType = OleDbType.BigInt
                    cmdSourceUser3.Direction = ParameterDirection.Input
                    ' The form's Tag is passed as @modh, with "0" when the Tag is empty.
                    cmdSourceUser3.Value = IIf(sysUtils.readValue(Ufrm.Tag, "") = "", "0", sysUtils.readValue(Ufrm.Tag, ""))
                    '---------------------------------------------
                    Dim cmdSourceUser4 As New OleDbParameter
                    cmdSourceUser4.ParameterName = "@masttab"
                    cmdSourceUser4.Size = 32
                    cmdSourceUser4.OleDbType = OleDbType.VarChar
                    cmdSourceUser4.Direction = ParameterDirection.Input
                    ' @masttab is filled from MGRDTAB, not MASTTAB, while @mastkey below takes
                    ' MASTKEY.
                    cmdSourceUser4.Value = sysUtils.readValue(Ufrm.myhashTab!MGRDTAB, "")
                    '---------------------------------------------
                    Dim cmdSourceUser5 As New OleDbParameter
                    cmdSourceUser5.ParameterName = "@mastkey"
                    cmdSourceUser4.Size = 32
                    cmdSourceUser5.OleDbType = OleDbType.VarChar
                    cmdSourceUser5.Direction = ParameterDirection.Input
                    cmdSourceUser5.Value = sysUtils.readValue(Ufrm.myhashTab!MASTKEY, "")
                    '---------------------------------------------
                    Dim cmdSourceUser6 As New OleDbParameter
                    cmdSourceUser6.ParameterName = "@isdel"
                    cmdSourceUser6.OleDbType = OleDbType.Integer
                    cmdSourceUser6.Direction = ParameterDirection.Input
                    cmdSourceUser6.Value = 0
                    sysUtils.exeProc("spCheckFlow", False, cmdSourceUser1, cmdSourceUser2, cmdSourceUser3, cmdSourceUser4, cmdSourceUser5, cmdSourceUser6)
                    '---------------------------------------------
                ElseIf Not blNew And Ufrm.myhashTab!ISFLOW <> "Y" Then

                    Dim cmdSourceUser1 As New OleDbParameter
                    cmdSourceUser1.ParameterName = "@did"
                    cmdSourceUser1.OleDbType = OleDbType.BigInt
                    cmdSourceUser1.Direction = ParameterDirection.Input
                    cmdSourceUser1.Value = IIf(Ufrm.lbSysbh.Text.Trim = "", "0", Ufrm.lbSysbh.Text.Trim)
                    '---------------------------------------------
                    Dim cmdSourceUser2 As New OleDbParameter
                    cmdSourceUser2.ParameterName = "@empid"
                    cmdSourceUser2.OleDbType = OleDbType.BigInt
                    cmdSourceUser2.Direction = ParameterDirection.Input
                    cmdSourceUser2.Value = sysUtils.pubEmpId
                    '---------------------------------------------
                    Dim cmdSourceUser3 As New OleDbParameter
                    cmdSourceUser3.ParameterName = "@modh"
                    cmdSourceUser3.OleDbType = OleDbType.BigInt
                    cmdSourceUser3.Direction = ParameterDirection.Input
                    ' @modh again comes from the form's Tag, with "0" when empty, as in the
                    ' new-record branch.
                    cmdSourceUser3.Value = IIf(sysUtils.readValue(Ufrm.Tag, "") = "", "0", sysUtils.readValue(Ufrm.Tag, ""))
                    '---------------------------------------------
                    Dim cmdSourceUser4 As New OleDbParameter
                    cmdSourceUser4.ParameterName = "@masttab"
                    cmdSourceUser4.Size = 32
                    cmdSourceUser4.OleDbType = OleDbType.VarChar
                    cmdSourceUser4.Direction = ParameterDirection.Input
                    cmdSourceUser4.Value = sysUtils.readValue(Ufrm.myhashTab!MGRDTAB, "")
                    '---------------------------------------------
                    Dim cmdSourceUser5 As New OleDbParameter
                    cmdSourceUser5.ParameterName = "@mastkey"
                    cmdSourceUser4.Size = 32
                    cmdSourceUser5.OleDbType = OleDbType.VarChar
                    cmdSourceUser5.Direction = ParameterDirection.Input
                    cmdSourceUser5.Value = sysUtils.readValue(Ufrm.myhashTab!MASTKEY, "")
                    '---------------------------------------------
                    Dim cmdSourceUser6 As New OleDbParameter
                    cmdSourceUser6.ParameterName = "@isdel"
                    cmdSourceUser6.OleDbType = OleDbType.Integer
                    cmdSourceUser6.Direction = ParameterDirection.Input
                    cmdSourceUser6.Value = 1
                    sysUtils.exeProc("spCheckFlow", False, cmdSourceUser1, cmdSourceUser2, cmdSourceUser3, cmdSourceUser4, cmdSourceUser5, cmdSourceUser6)
                End If

                Return True
            Else
                Ufrm.lbSysbh.Text = mySQL '恢复原来记录的sysbh
                Return False   ' False表示终止
            End If
        End Function

        ''' <summary>
        ''' Copies the form's whole configuration and its MGRDTAB value into shared globals before
        ''' opening ufrmSX modally with the same Tag. It always returns True.
        ''' </summary>
        Public Function SysSetup() As Boolean Implements Model.IEditForm.SysSetup
            Dim vForm_ As Form = Form.ActiveForm
            Dim Ufrm As ufrmTabOne = ufrmMain.ActiveMdiChild
            ' Cleared first because Add is used, and a hash table rejects a key that is already
            ' present from an earlier call.
            pubTempHash1.Clear()
            For i = 0 To Ufrm.myhashTab.Count - 1
                pubTempHash1.Add(Ufrm.myhashTab.Keys(i), Ufrm.myhashTab.Values(i))
            Next
            pubStrTmp1 = Ufrm.myhashTab!MGRDTAB
            Dim frm As New ufrmSX
            frm.Tag = Ufrm.Tag
            frm.ShowDialog()
            Return True
        End Function

        ''' <summary>
        ''' 格式设置时的缺省检查
        ''' </summary>
        Public Function SavFormat(ByVal blDel As Boolean, ByVal grdView As DataGridView) As Boolean Implements Model.IEditForm.SavFormat
            ' Closes the shared readers if they are open, then saves the column layout under the
            ' form's BH, the grid's Tag and name, and the current employee number.
            Dim frm As Form = Form.ActiveForm
            Dim Ufrm As ufrmTabOne = ufrmMain.ActiveMdiChild
            If pubRead1 IsNot Nothing Then pubRead1.Close()
            If pubRead2 IsNot Nothing Then pubRead2.Close()
            sysUtils.saveGridFormat(Ufrm.myhashTab!BH, grdView.Tag.ToString.Trim, sysUtils.pubEmpNo, grdView.Name, grdView.Columns, blDel)
            ' With blDel True the message says the original style is restored and takes effect on
            ' reopening; otherwise it says the current layout is now the default.
            MsgBox(sysUtils.returnStr(blDel, sysUtils.readValue("表格已恢复原始样式(重新打开方可见效)", ShowTyp), sysUtils.readValue("已将当前表格样式设置为缺省(默认)样式！", ShowTyp)))
            Return True
        End Function

        ''' <summary>
        ''' 重新刷新画面
        ''' </summary>
        Public Function RefreshScreen() As Boolean Implements Model.IEditForm.RefreshScreen
            ' Reruns the form's Load handler with Nothing for sender and event arguments, so that
            ' handler must not use them; oRefresh then reloads the data.
            Dim frm As Form = Form.ActiveForm
            Dim Ufrm As ufrmTabOne = ufrmMain.ActiveMdiChild
            Ufrm.ufrmTabOne_Load(Nothing, Nothing)
            Ufrm.oRefresh()
            Return True
        End Function

        ''' <summary>
        ''' 取新编号
        ''' </summary>
        ''' <param name="blNum">0取系统编号(如gsxx#0001) /1取自定义编号(如PO1101001)</param>
        Friend Function GetNewNO(ByVal blNum As Integer) As String
            ' Calls the getNumber procedure and reads its output from pubComm1, assuming exeProc
            ' ran on that shared command.
            Dim frm As Form = Form.ActiveForm
            Dim Ufrm As ufrmTabOne = ufrmMain.ActiveMdiChild
            Dim cmdSource1 As New OleDbParameter
            Dim cmdSource2 As New OleDbParameter
            Dim cmdSource3 As New OleDbParameter
            Dim cmdSource4 As New OleDbParameter
            Dim cmdSource5 As New OleDbParameter
            Dim strNewNO As String
            cmdSource1.ParameterName = "@P1"
            cmdSource1.Size = 20 'VarChar要求设置字段长度
            cmdSource1.OleDbType = OleDbType.VarChar
            cmdSource1.Direction = ParameterDirection.Input
            cmdSource1.Value = Ufrm.myhashTab!MASTTAB
            '---------------------------------------------
            cmdSource2.ParameterName = "@P2"
            cmdSource2.Size = 20 'VarChar要求设置字段长度
            cmdSource2.OleDbType = OleDbType.VarChar
            cmdSource2.Direction = ParameterDirection.Input
            ' Mode 0 numbers by the MASTKEY column under the always-true condition "(1=1)". Mode 1
            ' uses MAXKEY with the MAXCON condition instead, so blNum=1 sends MAXKEY, 1 and MAXCON
            ' as @P2 to @P4.
            If blNum = 0 Then
                cmdSource2.Value = Ufrm.myhashTab!MASTKEY
            Else
                cmdSource2.Value = Ufrm.myhashTab!MAXKEY
            End If
            '---------------------------------------------
            cmdSource3.ParameterName = "@P3"
            cmdSource3.OleDbType = OleDbType.Integer
            cmdSource3.Direction = ParameterDirection.Input
            cmdSource3.Value = blNum
            '---------------------------------------------
            cmdSource4.ParameterName = "@P4"
            cmdSource4.Size = 500 'VarChar要求设置字段长度
            cmdSource4.OleDbType = OleDbType.VarChar
            cmdSource4.Direction = ParameterDirection.Input
            If blNum = 0 Then
                cmdSource4.Value = "(1=1)"
            Else
                cmdSource4.Value = Ufrm.myhashTab!MAXCON
            End If
            '---------------------------------------------
            cmdSource5.ParameterName = "@P5"
            cmdSource5.Size = 20 'VarChar要求设置字段长度
            cmdSource5.OleDbType = OleDbType.VarChar
            ' For an output VarChar, Size bounds the returned text, so a new number longer than 20
            ' characters would not come back whole.
            cmdSource5.Direction = ParameterDirection.Output
            cmdSource5.Value = ""
            sysUtils.exeProc("getNumber", False, cmdSource1, cmdSource2, cmdSource3, cmdSource4, cmdSource5)

            ' A DBNull result becomes an empty string, which SavData would then store as the
            ' record number.
            strNewNO = sysUtils.returnStr(IsDBNull(pubComm1.Parameters("@P5").Value), "", pubComm1.Parameters("@P5").Value)
            Return strNewNO
        End Function

        ''' <summary>
        ''' 修改标题
        ''' </summary>
        Friend Function ModTitle(ByVal dgvTmp As DataGridView, ByVal intCol As Int16)
            ' Declared without a return type, so it returns an Object holding a Boolean. Blank
            ' input, including Cancel, which makes InputBox return "", leaves the header unchanged
            ' and returns False.
            Dim strTmp As String
            strTmp = InputBox(sysUtils.readValue("請輸入新標題：", ShowTyp), sysUtils.readValue("輸入", ShowTyp), dgvTmp.Columns(intCol).HeaderText)
            If strTmp.Trim <> "" Then
                dgvTmp.Columns(intCol).HeaderText = strTmp.Trim
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' 修改列宽
        ''' </summary>
        Friend Function ModWidth(ByVal dgvTmp As DataGridView, ByVal intCol As Int16)
            Dim strTmp As String
            strTmp = InputBox(sysUtils.readValue("請輸入新列寬：", ShowTyp), sysUtils.readValue("輸入", ShowTyp), dgvTmp.Columns(intCol).Width.ToString)
            If strTmp.Trim <> "" Then
                ' The trimmed text is converted implicitly to the integer width, so non-numeric
                ' input throws instead of returning False.
                dgvTmp.Columns(intCol).Width = strTmp.Trim
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' 修改冻结
        ''' </summary>
        Friend Function ModFrozen(ByVal dgvTmp As DataGridView, ByVal intCol As Int16)
            Dim strTmp As String
            ' The prompt is prefilled with the column's current state, "Yes" or "No".
            strTmp = sysUtils.returnStr(dgvTmp.Columns(intCol).Frozen, "Yes", "No")
            strTmp = InputBox(sysUtils.readValue("凍結請輸入Yes 反凍結請輸入No     ：", ShowTyp), sysUtils.readValue("輸入", ShowTyp), strTmp)
            ' The comparison is case-insensitive but untrimmed, so "yes" works and " yes" is
            ' rejected without any change.
            If strTmp.ToUpper = "YES" Or strTmp.ToUpper = "NO" Then
                dgvTmp.Columns(intCol).Frozen = (strTmp.ToUpper = "YES")
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' 修改列顯示順序號
        ''' </summary>
        Friend Function ModShow(ByVal dgvTmp As DataGridView, ByVal intCol As Int16)
            Dim strTmp As String
            ' The user sees and types a 1-based position. For example, entering 3 sets
            ' DisplayIndex to 2, and entering 0 or a negative number is clamped to 0.
            strTmp = InputBox(sysUtils.readValue("請輸入列顯示的新順序號(比如想顯示為第3列，則在下面輸入數字3即可)：", ShowTyp), sysUtils.readValue("輸入", ShowTyp), (dgvTmp.Columns(intCol).DisplayIndex + 1).ToString)
            If strTmp.Trim <> "" Then
                dgvTmp.Columns(intCol).DisplayIndex = Math.Max(CInt(strTmp) - 1, 0)
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Resets only the direct children of the container, not controls nested deeper.
        ''' </summary>
        Private Sub ClearControl(ByVal EditContain As Control)
            If EditContain Is Nothing Then
                Exit Sub
            End If


            Dim child_ctrl As Control
            For Each child_ctrl In EditContain.Controls
                ' Matching is by exact type name, so controls of derived types are left unchanged.
                If child_ctrl.GetType().Name = "TextBox" Then
                    child_ctrl.Text = ""
                ElseIf child_ctrl.GetType().Name = "ComboBox" Then
                    CType(child_ctrl, ComboBox).SelectedIndex = -1
                ElseIf child_ctrl.GetType().Name = "DateTimePicker" Then
                    ' Dates are reset to today rather than left blank.
                    CType(child_ctrl, DateTimePicker).Value = Today
                ElseIf child_ctrl.GetType().Name = "CheckBox" Then
                    CType(child_ctrl, CheckBox).Checked = False
                End If
            Next
        End Sub
    End Class
End Class
